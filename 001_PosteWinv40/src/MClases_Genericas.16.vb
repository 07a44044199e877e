' Computes a permutation vector (vectorAbaniqueo) that maps conductor positions between
' consecutive supports, and uses it to line up this support's conductor points with the next
' support's before measuring conductor distances. It also offers accessors for elevation, for the
' name of the selected support and for the maximum phase spacing.
' ActualizarAbaniqueoEnApoyoAnterior picks the previous support's vector from where both armado
' texts sit in MConfiguracion.CRUCETA_PREDOMINANTE and from the direction, then can resync
' catenaries. CalcularDistMinConductores fills point arrays for both supports, reorders the next
' support's array with this support's vector, gathers k values from catenariasDER and passes
' everything to MAbaniqueo. Option Compare Text makes the string Select Case here ignore case, but
' Array.IndexOf still needs an exact match.
Option Compare Text
Imports System.Math
Imports System.Xml.Serialization
Partial Public Module MClases_Genericas

    Partial Public Class CApoyo

        ''' <summary>
        ''' Each Select level turns an armado text into its position in CRUCETA_PREDOMINANTE. A text
        ''' missing from the array gives -1 and ends in Case Else, which resets the vector. Writes
        ''' go into e, the array obtained from apoyoAnt.GetVectorAbaniqueo, and never into this
        ''' support's own vector.
        ''' </summary>
        Public Sub ActualizarAbaniqueoEnApoyoAnterior(ByRef apoyoAnt As MClases_Genericas.CApoyo, Optional ByVal referenciarCatenariasEnCasosParticulares As Boolean = True)
            ' Some later cases write e(3) to e(5), so wherever those cases apply the returned
            ' array must hold at least six entries.
            Dim e() As Integer = apoyoAnt.GetVectorAbaniqueo()
            ' With automatic mode off, no entry of e is touched, and only the catenary sync at the
            ' end can still run.
            If apoyoAnt.GetAbaniqueoAutomatico Then
                ' The outer level is keyed on the previous support's armado and the inner levels
                ' on this support's armado, so each pair of positions picks one vector.
                Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, apoyoAnt.GetTextArmado)
                    Case 0  'en este caso el siguiente es recto
                        ' Only this outer case reads the direction from apoyoAnt.GetIndexSentido;
                        ' every other outer case that branches on direction reads this support's
                        ' sentido field.
                        If apoyoAnt.GetIndexSentido = 0 Then
                            Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                                Case 0  ' si es recto solo habrá vectores de abaniqueo 
                                    '1357                   1 x -> 0 x -> 2->3  4x->5 x
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                ' Writing {0,2,1} into the first three slots swaps the second and
                                ' third positions. Read by
                                ' OrdenarVectorCoordenadasPuntosCablesParaAbaniqueo, it yields
                                ' source 0, then source 2, then source 1. Inner cases 1 to 4 all
                                ' write this same vector.
                                Case 1  'lo ponemos como si viniera de apoyo de bandera
                                    '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 2  'lo ponemos como si viniera de apoyo de bandera
                                    '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 3  'lo ponemos como si viniera de apoyo de bandera
                                    '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 4  'lo ponemos como si viniera de apoyo de bandera
                                    '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 5  'lo ponemos como si no viniera de ningun apoyo tipo solo anclaje '1357                   1 x -> 0 x -> 2->3  4x->5 x
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case Else
                                    apoyoAnt.ResetearVectorAbaniqueo()
                            End Select
                        Else
                            ' For the non-zero direction, inner cases 0 and 5 and unknown armados
                            ' reset, while cases 1 to 4 write a different vector.
                            Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                                Case 0
                                    apoyoAnt.ResetearVectorAbaniqueo() '                       1 x -> 0 x -> 2->3  4x->5 x                                
                                Case 1
                                    '1357                   1 v <- 0 2 v <- 1 v 3 <- 4x 5 <-                                
                                    e(0) = 2
                                    e(1) = 0
                                    e(2) = 1
                                Case 2
                                    '1357                   1 v <- 0 2 v <- 1 v 3 <- 4x 5 <-                                
                                    e(0) = 2
                                    e(1) = 0
                                    e(2) = 1
                                Case 3
                                    '1357                   1 v <- 0 2 v <- 1 v 3 <- 4x 5 <-                                
                                    e(0) = 2
                                    e(1) = 0
                                    e(2) = 1
                                Case 4
                                    '1357                   1 v <- 0 2 v <- 1 v 3 <- 4x 5 <-                                
                                    e(0) = 2
                                    e(1) = 0
                                    e(2) = 1
                                Case 5               '1357                   1 x -> 0 x -> 2->3  4x->5 x                                
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case Else
                                    apoyoAnt.ResetearVectorAbaniqueo()
                            End Select
                        End If
                    Case 1 'apoyo recto (si el siguiente es recto no toca
                        ' Here direction comes from this support's sentido, not from apoyoAnt.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                            Case 0
                                ' Direction 0 gives {0,2,1}, and any other value gives {1,2,0}, so
                                ' the output is source 1, source 2, source 0.
                                If sentido = 0 Then
                                    '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->                             
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    '1357                   1 v <- 0 2 v <- 1 v 3 <- 4x 5 <-                                
                                    e(0) = 1
                                    e(1) = 2
                                    e(2) = 0
                                End If
                            ' Current positions 1 to 4 only reset, so a write happens only when
                            ' the current armado is at position 0.
                            Case 1 'si es recto solo habrá vectores de abaniqueo
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 3
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 4
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 5
                                ' Both direction branches call the same reset, so sentido has no
                                ' effect for this pair.
                                If sentido = 0 Then
                                    'se coloca como el de bandera baja, transmitiendo tres a la izq
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Else
                                    'se coloca como el de bandera baja, transmitiendo tres a la derecha ( la derecha es aquella que viene de la catenaria que parte de la bandera
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                End If
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 2 'Apoyo Fin de Línea: está en la pdc ant, el sig no condiciona el anterior
                        ' The table matches outer case 1 for current positions 0 to 4, but at
                        ' position 5 it writes {0,2,1} instead of resetting.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                            Case 0  'sólo ejerce funciones de vuelo
                                If sentido = 0 Then
                                    '1357                   1 x -> 0 x -> 2->3  4x->5 x               
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    '1357                   1 x <- 0 x <- 2<-3  4x<-5 x
                                    e(0) = 1
                                    e(1) = 2
                                    e(2) = 0
                                End If
                            Case 1
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 3
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 4
                                apoyoAnt.ResetearVectorAbaniqueo()
                            ' Both direction branches write the same {0,2,1}, so sentido does not
                            ' change the result here.
                            Case 5
                                If sentido = 0 Then
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                End If
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 3
                        ' Outer cases 3 and 4 share the same table for current positions 0 to 4:
                        ' {0,2,1} or {1,2,0} at position 0, depending on direction, and a reset at
                        ' 1 to 4. They differ only at position 5, where case 3 resets and case 4
                        ' writes {0,2,1}.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                            Case 0
                                If sentido = 0 Then
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    e(0) = 1
                                    e(1) = 2
                                    e(2) = 0
                                End If
                            Case 1
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 3
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 4
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 5
                                If sentido = 0 Then
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Else
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                End If
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 4
                        ' Same table as outer case 3 except at current position 5, which writes
                        ' {0,2,1} for both directions.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                            Case 0
                                If sentido = 0 Then
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    e(0) = 1
                                    e(1) = 2
                                    e(2) = 0
                                End If
                            Case 1
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 3
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 4
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 5
                                If sentido = 0 Then
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Else
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                End If
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 5
                        ' The direction test wraps the whole inner Select, yet both halves map
                        ' current positions 2 and 4 to {0,2,1} and every other position to a
                        ' reset, so the outcome does not depend on sentido.
                        If sentido = 0 Then
                            Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                                Case 0  'tripode   no transmite nada
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 1     '5
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 2     '6
                                    '                            1 x -> 0 x -> 2 v 4 -> v 5 v -> 3    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 3   'Media cruceta  'El equivalente Pegado a la principal '7       '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->                             
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 4  'Tripode     '6 
                                    '                            1 x -> 0 x -> 2 v 4 -> v 5 v -> 3                                    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 5  'Final bandera baja se comporta como el de Apoyo de Bandera Baja          '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->                             
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case Else
                                    apoyoAnt.ResetearVectorAbaniqueo()
                            End Select
                        Else
                            Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado)
                                Case 0   '5
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 1  '5
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 2     '6
                                    '                            1 x -> 0 x -> 2 v 4 -> v 5 v -> 3    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 3   'Media cruceta  'El equivalente Pegado a la principal '7       '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->                             
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case 4  'Tripode     '6 
                                    '                            1 x -> 0 x -> 2 v 4 -> v 5 v -> 3                                    
                                    e(0) = 0
                                    e(1) = 2
                                    e(2) = 1
                                Case 5  'Final bandera baja se comporta como el de Apoyo de Bandera Baja          '1357                   1 v -> 0 2 v -> 1 v 3 -> 4x 5->                             
                                    apoyoAnt.ResetearVectorAbaniqueo()
                                Case Else
                                    apoyoAnt.ResetearVectorAbaniqueo()
                            End Select
                        End If
                    Case 6
                        ' Subtracting 6 shifts current armados at positions 6 to 9 onto inner
                        ' cases 0 to 3; for example, position 8 becomes case 2. A current armado
                        ' at 0 to 5, or one that is absent (-1 becomes -7), falls to Case Else and
                        ' resets.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado) - 6
                            Case 0    'Tresbolillo. Bandera baja
                                '5--
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 1    'Tresbolillo. En flecha
                                ' 4 --
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2    'Tresbolillo. Cruzado
                                '                            1 v -> 0 2 v -> 1 v   3 <- 4 v 5 v <-    
                                apoyoAnt.ResetearVectorAbaniqueo()
                                ' After the reset call only slots 3 and 5 are written, swapping
                                ' them. Slots 0 to 2 and slot 4 are not written in this case.
                                e(3) = 5
                                e(5) = 3
                            Case 3     'Cruceta Central  Flecha ...
                                '                            1 x -> 0 x -> 2<- 4 x 5->   
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 7
                        ' Outer cases 7, 8 and 9 use the same minus-6 shift, so only current
                        ' armados at positions 6 to 9 can produce a non-reset vector.
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado) - 6
                            Case 0      'Bandera baja                  'Tresbolillo. Bandera baja
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 1  'En flecha
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 2  'cruceta   'En doble uve
                                '                            1 v -> 0 2 v -> 1  v   3 <- 4  5 <-
                                e(0) = 0
                                e(1) = 2
                                e(2) = 1
                                e(3) = 5
                                e(4) = 3
                                e(5) = 4
                            Case 3  'fusta           'Doble uve invertida. Bandera baja
                                apoyoAnt.ResetearVectorAbaniqueo()
                                ' After the reset call, slots 0 and 1 get {1,0} and slots 3 and 4
                                ' get {4,3}; slots 2 and 5 are not written in this case.
                                e(0) = 1
                                e(1) = 0
                                e(4) = 3
                                e(3) = 4
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 8
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado) - 6
                            Case 0                'Bandera baja
                                apoyoAnt.ResetearVectorAbaniqueo()
                                ' The same partial write as the matching case under outer 6: only
                                ' slots 3 and 5 are swapped after the reset call.
                                e(3) = 5
                                e(5) = 3
                            Case 1   'en flecha
                                '                            1 x -> 0 x -> 2<- 4 x 5-> v 3 v <-

                                e(0) = 0
                                e(1) = 2
                                e(2) = 1
                                e(3) = 4
                                e(4) = 5
                                e(5) = 3
                            Case 2    'Cruzado
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 3   'Fuste
                                ' Reverses each group of three, giving the output order 2, 1, 0,
                                ' 5, 4, 3; every slot is written, so no reset precedes it.
                                e(0) = 2
                                e(1) = 1
                                e(2) = 0
                                e(3) = 5
                                e(4) = 4
                                e(5) = 3

                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select
                    Case 9
                        Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, GetTextArmado) - 6
                            Case 0                'Tresbolillo. Bandera baja
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case 1     'Tresbolillo. En flecha
                                apoyoAnt.ResetearVectorAbaniqueo()
                                '                            1 v <- 0 2 v <- 1  v   3 <- 4  5 <-
                                e(0) = 1
                                e(1) = 0
                                e(4) = 3
                                e(3) = 4
                            Case 2    'FUSTE
                                ' The same reversal of both triples as outer case 8 position 3:
                                ' sources 2, 1, 0, 5, 4, 3.
                                e(0) = 2
                                e(1) = 1
                                e(2) = 0
                                e(3) = 5
                                e(4) = 4
                                e(5) = 3

                            Case 3                'Tresbolillo. Cruzado  1 v < - 0 2 v < - 1 v 3 < - 4 v 5 v < -
                                apoyoAnt.ResetearVectorAbaniqueo()
                            Case Else
                                apoyoAnt.ResetearVectorAbaniqueo()
                        End Select

                    ' A previous armado past position 9 or missing from the array (-1) resets the
                    ' vector.
                    Case Else
                        apoyoAnt.ResetearVectorAbaniqueo()
                End Select
            End If
            ' This sync runs whenever the flag is True (the default), whether automatic mode was
            ' on or not; callers pass False to skip it.
            If referenciarCatenariasEnCasosParticulares Then
                SincronizarCatenariasConAbaniqueo(apoyoAnt)
            End If
        End Sub
        ''' <summary>
        ''' Elevation is taken from the Z of the first point in entidadApoyo's point list only; the
        ''' other points are ignored.
        ''' </summary>
        Public Function GetCota() As Double
            Return entidadApoyo.GetListaPuntos()(0).GetZ()
        End Function
        ''' <summary>
        ''' Builds a text of the form Denominación-height-Den Armado from a row of
        ''' dataTableApoyosSeleccionados, and 'Tipo de altura' decides which height column is used.
        ''' An empty string is returned when the table is Nothing or indexApoyoSeleccionado is
        ''' negative, even if an explicit position is passed.
        ''' </summary>
        Public Function GetDenominacionApoyoSeleccionado(Optional ByVal posAposyoSeleccionado As Integer = -1) As String
            Dim denominacion As String = ""
            ' And, not AndAlso, is used here, so both operands are evaluated; the second only
            ' reads a field.
            If Not dataTableApoyosSeleccionados Is Nothing And indexApoyoSeleccionado >= 0 Then
                Dim fila As DataRow = Nothing
                ' -1 means the row at indexApoyoSeleccionado is used; any other value is used
                ' directly as a row index, with no range check in this method.
                If posAposyoSeleccionado = -1 Then
                    fila = dataTableApoyosSeleccionados.Rows(indexApoyoSeleccionado)
                Else
                    fila = dataTableApoyosSeleccionados.Rows(posAposyoSeleccionado)
                End If
                ' Under Option Compare Text, this comparison against the TIPOS_DE_ALTURA entries
                ' ignores case.
                Select Case fila.Item("Tipo de altura")
                    Case MConfiguracion.TIPOS_DE_ALTURA(0)
                        ' For example, Denominación A, Altura Total 12 and Den Armado B give
                        ' A-12-B, and a Sufijo S extends it to A-12-B-S; only this height type
                        ' appends the suffix.
                        denominacion = fila.Item("Denominación") & "-" & fila.Item("Altura Total") & "-" & fila.Item("Den Armado")
                        If Not String.IsNullOrEmpty(fila.Item("Sufijo")) Then
                            denominacion &= "-" & fila.Item("Sufijo")
                        End If
                    Case MConfiguracion.TIPOS_DE_ALTURA(1)
                        denominacion = fila.Item("Denominación") & "-" & fila.Item("Altura Fuste") & "-" & fila.Item("Den Armado")
                    Case Else
                        ' Any other type, including one matching neither of the first two
                        ' TIPOS_DE_ALTURA entries, uses the 'Altura Suelo_Cruceta' column.
                        denominacion = fila.Item("Denominación") & "-" & fila.Item("Altura Suelo_Cruceta") & "-" & fila.Item("Den Armado")

                End Select
            End If
            Return denominacion
        End Function

        ''' <summary>
        ''' Packs GetKMinima of each non-null catenary in catenariasDER into consecutive slots from
        ''' 0. Because Nothing entries are skipped, slots need not line up with catenariasDER
        ''' positions. Unused trailing slots keep 0, and more non-null catenaries than slots raises
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private Sub RellenarVectorKCatenariasParaAbaniqueo(ByRef kCatenaria() As Double)
            Dim i As Integer = 0
            For Each c As MClases_Genericas.CCatenaria In catenariasDER
                If Not c Is Nothing Then
                    kCatenaria(i) = c.GetKMinima
                    i += 1
                End If
            Next
        End Sub
        ''' <summary>
        ''' Each slot first gets a fresh CPunto, so the caller's array holds new points rather than
        ''' the objects in vectorPuntosCable, and X is then copied across unchanged.
        ''' </summary>
        Private Sub RellenarVectorCoordenadasPuntosCablesParaAbaniqueo(ByRef conductores() As MClases_Genericas.CPunto)
            For i As Integer = 0 To conductores.Count - 1
                conductores(i) = New MClases_Genericas.CPunto
            Next
            ' vectorPuntosCable(i) is read for every slot, so vectorPuntosCable must have at least
            ' as many entries as conductores.
            For i As Integer = 0 To conductores.Count - 1
                conductores(i).SetX(vectorPuntosCable(i).GetX)
                ' When funcion is 0, Y is lowered by the suspension insulator length of the linked
                ' conductor; for example, Y 10.0 with an insulator length of 0.8 gives 9.2. For
                ' any other funcion, Y is copied unchanged.
                If funcion = 0 Then
                    ' The conductor referenced by GetPosConductorAnterior is preferred, and the
                    ' one from GetPosConductorPosterior is used only when that index is -1.
                    If vectorPuntosCable(i).GetPosConductorAnterior <> -1 Then
                        conductores(i).SetY(vectorPuntosCable(i).GetY - MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(vectorPuntosCable(i).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                    Else
                        conductores(i).SetY(vectorPuntosCable(i).GetY - MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(vectorPuntosCable(i).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                    End If
                Else
                    conductores(i).SetY(vectorPuntosCable(i).GetY)
                End If
            Next
        End Sub
        ''' <summary>
        ''' Remaps slots using vectorAbaniqueo of the support this is called on: slot j gets the
        ''' point at source index vectorAbaniqueo(i), taking each non -1 entry in order. For
        ''' example, {0,2,1,-1} turns points P0, P1, P2 into P0, P2, P1.
        ''' </summary>
        Private Sub OrdenarVectorCoordenadasPuntosCablesParaAbaniqueo(ByRef conductores() As MClases_Genericas.CPunto)
            ' The shallow copy keeps the original order as the read source. Without it, writing
            ' slot 1 from slot 2 would overwrite a point that the step filling slot 2 still needs.
            Dim cArchivo As MClases_Genericas.CPunto() = conductores.Clone
            Dim j As Integer = 0
            For i As Integer = 0 To vectorAbaniqueo.Count - 1
                ' A -1 entry is skipped without advancing j, so the result is compacted to the
                ' front, and slots after the last written j keep their previous points.
                If Not vectorAbaniqueo(i) = -1 Then
                    conductores(j) = cArchivo(vectorAbaniqueo(i))
                    j += 1
                End If
            Next
        End Sub
        ''' <summary>
        ''' Uses vectorDistanciasEntreFasesDER when it is not Nothing; otherwise the maximum covers
        ''' both the horizontal and vertical vectors. For example, horizontal {0.5,0.7} and vertical
        ''' {0.9} give 0.9.
        ''' </summary>
        Public Function GetDistanciaEntreFasesMaximaDER() As Double
            If Not vectorDistanciasEntreFasesDER Is Nothing Then
                ' Element 0 seeds the maximum, so the chosen vector must hold at least one entry.
                Dim distanciaMaxima As Double = vectorDistanciasEntreFasesDER(0)
                For Each distancia As Double In vectorDistanciasEntreFasesDER
                    If distancia > distanciaMaxima Then
                        distanciaMaxima = distancia
                    End If
                Next
                Return distanciaMaxima
            Else
                ' The horizontal vector seeds the maximum, so it must not be empty, while the
                ' vertical vector may be empty.
                Dim distanciaMaxima As Double = vectorDistanciasEntreFasesHorDER(0)
                For Each distancia As Double In vectorDistanciasEntreFasesHorDER
                    If distancia > distanciaMaxima Then
                        distanciaMaxima = distancia
                    End If
                Next
                For Each distancia As Double In vectorDistanciasEntreFasesVerDER
                    If distancia > distanciaMaxima Then
                        distanciaMaxima = distancia
                    End If
                Next
                Return distanciaMaxima
            End If
        End Function
        ''' <summary>
        ''' The order of steps matters. Both point arrays are filled before the next support's array
        ''' is reordered, and the reorder uses this support's vectorAbaniqueo, not apoyoSig's. As a
        ''' result, slot j of the next support's array holds the point that this support's vector
        ''' assigns to position j.
        ''' </summary>
        Public Sub CalcularDistMinConductores(ByRef apoyoSig As MClases_Genericas.CApoyo)
            ' All three arrays take their length from the global cable total, so vectorPuntosCable
            ' on both supports, and this support's vectorAbaniqueo targets, must fit that count.
            Dim numConductores As Integer = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables()
            Dim conductoresDERAct(numConductores - 1) As MClases_Genericas.CPunto
            Dim conductoresDERSig(numConductores - 1) As MClases_Genericas.CPunto
            Dim kConductores(numConductores - 1) As Double
            RellenarVectorCoordenadasPuntosCablesParaAbaniqueo(conductoresDERAct)
            ' Called on apoyoSig, so the next support's own funcion and vectorPuntosCable decide
            ' its Y values.
            apoyoSig.RellenarVectorCoordenadasPuntosCablesParaAbaniqueo(conductoresDERSig)
            OrdenarVectorCoordenadasPuntosCablesParaAbaniqueo(conductoresDERSig)
            ' The k values come only from this support's catenariasDER, packed in order, so a null
            ' catenary shifts later values down one slot.
            RellenarVectorKCatenariasParaAbaniqueo(kConductores)
            ' The span length and height difference both come from GetCatenariaDER(-2), and the
            ' ab_minimaDistancia, ab_posXMinimaDistancia and ab_distanciaMitadVano fields are
            ' passed as the last three arguments.
            MAbaniqueo.CalcularDistanciaMinimaConductores(conductoresDERAct, conductoresDERSig, kConductores, GetCatenariaDER(-2).GetVano(), GetCatenariaDER(-2).GetDesnivel, ab_minimaDistancia, ab_posXMinimaDistancia, ab_distanciaMitadVano)
        End Sub
    End Class
End Module
