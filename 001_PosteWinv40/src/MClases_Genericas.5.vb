' Checks whether a support withstands each active load hypothesis by combining a per-zone
' coefficient table, read from a binary file, with the cable forces stored on each cable point of
' the support. CalcularApoyo first loads the table. It then picks the hypothesis settings for the
' highest zone index of the left and right catenaries and walks 1H, 2H, 3H, 4H and earth-wire
' breakage in that order. For each hypothesis it builds one combined stress per zone, turns it
' into a reserve percentage and keeps the largest value in the matching slot of R. The first slot
' that goes above 100 stops the remaining hypotheses and makes the function return False.
Option Compare Text

Partial Public Module MClases_Genericas
    Partial Public Class CGeneral


        ''' <summary>
        ''' Realiza el cálculo mecánico del apoyo comprobando las hipótesis de cálculo activas.
        ''' Devuelve True si el apoyo resiste todas las hipótesis y False si en alguna de ellas
        ''' la reserva supera el 100% y no alcanza para soportar los esfuerzos en los cables
        ''' </summary>
        ''' <remarks></remarks>
        Public Overridable Function CalcularApoyo(ByVal NombreArchivo As String, ByRef apoyo As MClases_Genericas.CApoyo) As Boolean

            ' FileMode.Open needs the file to exist, so a missing file throws before anything is
            ' read. The name is appended straight after the Apoyos\ folder of the configuration
            ' directory. The stream and the reader are closed by the Catch below and by the
            ' Finally after the table reads.
            Dim fich_lectura As New System.IO.FileStream(MRestaurarGuardarConfiguraciones.GetDirectorioConfiguracion & "Apoyos\" & NombreArchivo, System.IO.FileMode.Open)
            Dim fichero As New System.IO.BinaryReader(fich_lectura)

            ' Combined stress of each zone for the hypothesis being checked. It is re-dimensioned,
            ' and so zeroed, before every hypothesis and, in 4H and breakage, before every
            ' broken-cable case, so cases never add up.
            Dim Esfuerzo_Permanente_cable() As Single
            ' Header counts. Zones form the first dimension of the table, cable points set the
            ' number of columns as five per point plus three, and NumValorAux is read only to move
            ' past its slot.
            Dim NumEsfZonas, NumValorAux, NumPuntosCable As Short
            ' Index into each zone's hypothesis list. Function 4 is mapped to entry 2, and every
            ' other function index is used as is.
            Dim FON As Integer
            ' Wind factor of the current hypothesis. 3H and 4H set it to 0, so their stress starts
            ' from column 0 alone.
            Dim VIENTO As Double
            ' Active flag of the current hypothesis. It starts False, so a zone index outside 0 to
            ' 3 leaves every hypothesis guarded by A inactive.
            Dim A As Boolean
            Dim i, I1, Jj, Jj1 As Integer

            ' Per-zone divisor used when a zone's combined stress is zero or negative; the stress
            ' is negated before dividing.
            Dim Esfuerzo_Vien_cab() As Single
            ' Table indexed (zone, column). Column 0 is the base stress and column 2 is scaled by
            ' the wind term. For cable point I, columns 3+5I, 4+5I and 5+5I are scaled by its
            ' longitudinal, transversal and vertical forces. 3H with AP_ESPECIAL reads 6+5I and
            ' 7+5I for the first two instead. Column 1 is loaded but not read.
            Dim Esfuerzo_Permanente_tot_mas(,) As Single

            ' Safety factor of the current hypothesis. It keeps its last assignment whenever a
            ' later block does not set it.
            Dim COEFS As Double
            ' Set True by the first hypothesis whose reserve passes 100. Each later hypothesis is
            ' wrapped in a test of it and is skipped.
            Dim LLAVE1 As Boolean
            Dim CABNP1 As Integer

            ' Per-zone divisor used when a zone's combined stress is positive.
            Dim ARRAY1() As Single

            ' GetEsfuerzos() of a cable point is indexed by hypothesis: 0 for 1H, 1 for 2H and 2
            ' for 3H. Indices 3 and 4 hold the broken and intact cases used by 4H and earth-wire
            ' breakage.
            Dim obtener_esfuerzos As CEsfuerzos
            Dim obtener_esfuerzos_temp As CEsfuerzos

            ' Slot 0 is 1H, 1 is 2H, 2 is 3H, 3 is 4H or the special breakage cases, and 4 is
            ' earth-wire breakage.
            Dim R() As Double 'Reserva %

            ' Read from the configuration just before 3H. When True, 3H takes its transversal and
            ' longitudinal coefficients from columns 7+5I and 6+5I.
            Dim AP_ESPECIAL As Boolean

            LLAVE1 = False
            AP_ESPECIAL = False

            ' Each slot of R only grows below, as a maximum over zones (and over broken cables in
            ' 4H), starting from what RedimesionarVectorPorcentajes returns. Slots of skipped
            ' hypotheses keep that starting value.
            R = apoyo.RedimesionarVectorPorcentajes

            ' Function 4 borrows the hypothesis entries of function 2. Further down it replaces
            ' the standard 4H and earth-wire checks with the per-breakage data of the special
            ' support.
            If apoyo.GetIndexFuncion = 4 Then
                FON = 2
            Else
                FON = apoyo.GetIndexFuncion
            End If

            ' The file layout is three Int16 header values, then the stress table, then one
            ' capacity array per sign. For 3 zones and 4 points the file must hold 6 + 4 * (69 + 3
            ' + 3) = 306 bytes. A shorter file makes BinaryReader throw EndOfStreamException,
            ' and the reader is disposed before the exception leaves this function.
            Try
                ' The three header values fix every later array size, so reading them in another
                ' order would misalign the whole file.
                NumEsfZonas = fichero.ReadInt16
                ' The point count has to match the support's cable-point vector, because columns
                ' up to 5+5I are read for each point index I.
                NumPuntosCable = fichero.ReadInt16
                NumValorAux = fichero.ReadInt16
            Catch
                fichero.Dispose()
                fich_lectura.Close()
                Throw
            End Try

            ' Wind speed enters as (VelocidadViento / 120)^2. At 120 the factor is 1, at 150 it is
            ' 1.5625, and at 60 it is 0.25.
            Dim VelocidadViento As Double = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento

            ' Despite its name, this holds the largest zone index of the left and right
            ' catenaries. It selects the ZonaA, ZonaB, ZonaC or ZonaU hypothesis list below.
            Dim numero_zonas_izq As Integer

            'Seleccionar el número de zonas

            'Calculo con cable izquierdo

            If Not (apoyo.GetCatenariaIZQ(-2) Is Nothing) Then
                ' With no left catenary the index starts at 0, which selects the ZonaA list unless
                ' the right catenary raises it.
                numero_zonas_izq = apoyo.GetCatenariaIZQ(-2).GetIndexZona()
            Else
                numero_zonas_izq = 0
            End If

            If Not (apoyo.GetCatenariaDER(-2) Is Nothing) Then
                ' The right catenary can only raise the index: left 1 and right 2 give 2, so the
                ' ZonaC list is used. The Double result of MaxDouble is converted to Integer on
                ' assignment.
                numero_zonas_izq = MFuncionesGenericas.MaxDouble(numero_zonas_izq, apoyo.GetCatenariaDER(-2).GetIndexZona)
            End If


            ' This block covers only the table and divisor reads. The hypotheses below work from
            ' memory, so the file is released before they start.
            Try
            ' ReDim allocates a zeroed table. With NumEsfZonas at 0 the first dimension is empty,
            ' every zone loop below runs zero times, and R is left as it started.
            ReDim Esfuerzo_Permanente_tot_mas(NumEsfZonas - 1, NumPuntosCable * 5 + 2)

            ' The file stores the table column by column (every zone of column 0, then every zone
            ' of column 1, and so on), so the outer loop has to be the column.
            For Jj = 0 To NumPuntosCable * 5 + 2
                For Jj1 = 0 To NumEsfZonas - 1
                    Esfuerzo_Permanente_tot_mas(Jj1, Jj) = fichero.ReadSingle
                Next Jj1
            Next Jj

            ' Both divisor arrays are sized by zones only and are filled in the order ARRAY1
            ' first, then Esfuerzo_Vien_cab, one single per zone each.
            ReDim ARRAY1(NumEsfZonas - 1)
            ReDim Esfuerzo_Vien_cab(NumEsfZonas - 1)

            For Jj = 0 To NumEsfZonas - 1
                ARRAY1(Jj) = fichero.ReadSingle
            Next Jj

            For Jj = 0 To NumEsfZonas - 1
                Esfuerzo_Vien_cab(Jj) = fichero.ReadSingle
            Next Jj

            Finally
                ' Runs whether the reads succeed or a short file throws, so the file is released
                ' before the exception propagates or the hypotheses begin.
                fichero.Dispose()
                fich_lectura.Close()
            End Try

            'Seleccionar hipótesis a cumplir
            Select Case numero_zonas_izq
                ' Each case reads the 1H wind factor and active flag from the list of that zone at
                ' entry FON. Any other index assigns nothing, so VIENTO stays 0 and A stays False.
                Case 0
                    VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion1H.GetViento
                    A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion1H.GetActivo
                Case 1
                    VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion1H.GetViento
                    A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion1H.GetActivo
                Case 2
                    VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion1H.GetViento
                    A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion1H.GetActivo
                Case 3
                    VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion1H.GetViento
                    A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion1H.GetActivo
            End Select

            'Hipótesis 1H multiplicada por el factor de seguridad
            If A Then
                ' A fresh zeroed array per hypothesis, filled zone by zone in the loop.
                ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)
                For I1 = 0 To NumEsfZonas - 1
                    ' Base plus wind. With column 0 at 200, VIENTO 1, speed 120 and column 2 at
                    ' 50, the zone starts at 250 before any cable force is added.
                    Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))

                    ' Armado 1, 3 and 4 combine the forces of all points into one halved value
                    ' applied to each point. Other armados use each point's own forces with a cap
                    ' on the vertical.
                    If apoyo.GetIndexArmado = 1 Or apoyo.GetIndexArmado = 3 Or apoyo.GetIndexArmado = 4 Then
                        Dim EsfuerzoVerticalPromedio As Double = 0
                        Dim EsfuerzoTransversalPromedio As Double = 0
                        Dim esfuerzoLongitudinalPromedio As Double = 0

                        ' Sums, over every point, the negated vertical, the absolute transversal
                        ' and the signed longitudinal force of the 1H case.
                        For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                            obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(0)
                            EsfuerzoVerticalPromedio += (-obtener_esfuerzos.GetEsfuerzoVertical())
                            ' Transversal forces are summed as magnitudes, so opposite directions
                            ' do not cancel. Longitudinal forces keep their sign, so +120 and -120
                            ' sum to 0.
                            EsfuerzoTransversalPromedio += Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                            esfuerzoLongitudinalPromedio += obtener_esfuerzos.GetEsfuerzoLongitudinal()
                        Next

                        ' Halving the sums gives the value applied per point. Verticals of 200 and
                        ' 300 sum to -500 after negation and become -250.
                        EsfuerzoVerticalPromedio = EsfuerzoVerticalPromedio / 2
                        EsfuerzoTransversalPromedio = EsfuerzoTransversalPromedio / 2
                        esfuerzoLongitudinalPromedio = esfuerzoLongitudinalPromedio / 2


                        ' For each point from 0 to UBound - 1, each halved force is divided by 500
                        ' and multiplied by its column: longitudinal at 3+5I, transversal at 4+5I,
                        ' vertical at 5+5I.
                        For I = 0 To UBound(apoyo.GetVectorPuntosCable()) - 1
                            Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                        Next
                    Else
                        For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                            ' Per-point branch: every point, the last included, contributes its
                            ' own 1H forces.
                            obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(0)
                            Dim EsfuerzoVerticalPromedio As Double
                            Dim EsfuerzoTransversalPromedio As Double
                            Dim esfuerzoLongitudinalPromedio As Double

                            EsfuerzoVerticalPromedio = (-obtener_esfuerzos.GetEsfuerzoVertical())
                            ' The negated vertical is capped at -300. A vertical of 100 gives
                            ' -100, which becomes -300, while 450 gives -450 and is kept.
                            If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                            EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                            esfuerzoLongitudinalPromedio = obtener_esfuerzos.GetEsfuerzoLongitudinal()
                            ' Same column mapping as the halved branch, using this point's own
                            ' forces; for example a capped vertical of -300 adds -0.6 times column
                            ' 5+5I.
                            Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                        Next
                    End If
                Next
                ' Under Option Compare Text this string test ignores case. A match with
                ' SEGURIDAD_APOYOS(1) picks the reinforced normal-hypothesis factor, and anything
                ' else picks the normal one.
                COEFS = If(apoyo.GetTextSeguridad() = MConfiguracion.SEGURIDAD_APOYOS(1), MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal)
                'Si el esfuerzo en la zona es negativo se calcula con el momento mínimo

                For I = 0 To NumEsfZonas - 1
                    ' Positive stress is divided by ARRAY1; non-positive stress is negated and
                    ' divided by Esfuerzo_Vien_cab. 400 with COEFS 1.5 over 800 gives 75, while
                    ' -200 with 1.5 over 250 gives 120, which exceeds 100.
                    If Esfuerzo_Permanente_cable(I) > 0 Then
                        If Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100 > R(0) Then R(0) = Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100
                    Else
                        If (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100 > R(0) Then R(0) = (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100
                    End If
                Next I
            End If

            'Función que comprueba si la condición se cumple, si la reserva supera el 100% la hipótesis no se cumple
            If R(0) > 100 Then
                ' R(0) is tested even when 1H is inactive, so a starting value above 100 would
                ' also stop the check here.
                LLAVE1 = True
            End If

            'Si la hipótesis 1H se cumple se calculan las restantes
            If Not LLAVE1 Then

                ' 2H repeats the 1H procedure with the GetCondicion2H entries and the forces at
                ' index 1, writing into R(1).
                Select Case numero_zonas_izq
                    Case 0
                        VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion2H.GetViento
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion2H.GetActivo
                    Case 1
                        VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion2H.GetViento
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion2H.GetActivo
                    Case 2
                        VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion2H.GetViento
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion2H.GetActivo
                    Case 3
                        VIENTO = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion2H.GetViento
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion2H.GetActivo
                End Select

                If A Then
                    ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)
                    For I1 = 0 To NumEsfZonas - 1
                        ' The wind term uses the 2H factor. If 2H is inactive, A is False, this
                        ' whole block is skipped, and R(1) keeps its starting value.
                        Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))
                        If apoyo.GetIndexArmado = 1 Or apoyo.GetIndexArmado = 3 Or apoyo.GetIndexArmado = 4 Then
                            Dim EsfuerzoVerticalPromedio As Double = 0
                            Dim EsfuerzoTransversalPromedio As Double = 0
                            Dim esfuerzoLongitudinalPromedio As Double = 0

                            For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                ' Index 1 of GetEsfuerzos() holds the 2H forces of each point.
                                obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(1)
                                EsfuerzoVerticalPromedio += (-obtener_esfuerzos.GetEsfuerzoVertical())
                                EsfuerzoTransversalPromedio += Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                esfuerzoLongitudinalPromedio += obtener_esfuerzos.GetEsfuerzoLongitudinal()
                            Next

                            EsfuerzoVerticalPromedio = EsfuerzoVerticalPromedio / 2
                            EsfuerzoTransversalPromedio = EsfuerzoTransversalPromedio / 2
                            esfuerzoLongitudinalPromedio = esfuerzoLongitudinalPromedio / 2


                            ' Halved 2H values are applied per point with the same columns as in
                            ' 1H.
                            For I = 0 To UBound(apoyo.GetVectorPuntosCable()) - 1
                                Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                            Next
                        Else
                            For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(1)
                                Dim EsfuerzoVerticalPromedio As Double
                                Dim EsfuerzoTransversalPromedio As Double
                                Dim esfuerzoLongitudinalPromedio As Double

                                EsfuerzoVerticalPromedio = (-obtener_esfuerzos.GetEsfuerzoVertical())
                                ' Same -300 cap on the negated vertical as in 1H.
                                If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                esfuerzoLongitudinalPromedio = obtener_esfuerzos.GetEsfuerzoLongitudinal()
                                Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                            Next
                        End If

                    Next
                    ' 2H reuses the normal-hypothesis factors chosen by the same security-text
                    ' test as 1H.
                    COEFS = If(apoyo.GetTextSeguridad() = MConfiguracion.SEGURIDAD_APOYOS(1), MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal)

                    For I = 0 To NumEsfZonas - 1
                        If Esfuerzo_Permanente_cable(I) > 0 Then
                            ' Same reserve formula as 1H, accumulated in R(1) as the maximum over
                            ' zones.
                            If Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100 > R(1) Then R(1) = Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100
                        Else
                            If (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100 > R(1) Then R(1) = (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100
                        End If
                    Next I 'Comprueba hipótesis 2H
                    ' Tested only inside the active branch, so an inactive 2H never sets LLAVE1.
                    If R(1) > 100 Then
                        LLAVE1 = True
                    End If
                End If
            End If


            ' 3H fixes the wind factor at 0 and reads only the active flag from its condition.
            If Not LLAVE1 Then
                'Condiciones mínimas de viento
                Select Case numero_zonas_izq
                    Case 0
                        VIENTO = 0
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion3H.GetActivo
                    Case 1
                        VIENTO = 0
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion3H.GetActivo
                    Case 2
                        VIENTO = 0
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion3H.GetActivo
                    Case 3
                        VIENTO = 0
                        A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion3H.GetActivo
                End Select

                ' Read only when 3H is reached; it stays False if an earlier hypothesis already
                ' failed.
                AP_ESPECIAL = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetAplicar3HEnEjeApoyo

                'Hipótesis 3H
                If A Then
                    ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)

                    For I1 = 0 To NumEsfZonas - 1
                        ' With VIENTO at 0 the wind term vanishes whatever the speed, so column 0
                        ' at 180 gives 180.
                        Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))
                        If apoyo.GetIndexArmado = 1 Or apoyo.GetIndexArmado = 3 Or apoyo.GetIndexArmado = 4 Then
                            Dim EsfuerzoVerticalPromedio As Double = 0
                            Dim EsfuerzoTransversalPromedio As Double = 0
                            Dim esfuerzoLongitudinalPromedio As Double = 0

                            For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                ' Index 2 holds the 3H forces.
                                obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(2)
                                EsfuerzoVerticalPromedio += (-obtener_esfuerzos.GetEsfuerzoVertical())
                                EsfuerzoTransversalPromedio += Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                esfuerzoLongitudinalPromedio += obtener_esfuerzos.GetEsfuerzoLongitudinal()
                            Next

                            EsfuerzoVerticalPromedio = EsfuerzoVerticalPromedio / 2
                            EsfuerzoTransversalPromedio = EsfuerzoTransversalPromedio / 2
                            esfuerzoLongitudinalPromedio = esfuerzoLongitudinalPromedio / 2

                            For I = 0 To UBound(apoyo.GetVectorPuntosCable()) - 1
                                ' With AP_ESPECIAL the transversal and longitudinal forces use
                                ' columns 7+5I and 6+5I, and the vertical stays on 5+5I. For point
                                ' 0 that means columns 7, 6 and 5 instead of 4, 3 and 5.
                                If AP_ESPECIAL Then
                                    'Apoyo con conductores desequilibrados
                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 7 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 6 + (I * 5)))
                                Else
                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                End If
                            Next
                        Else
                            ' Per-point 3H forces with the -300 cap and the same AP_ESPECIAL
                            ' column switch.
                            For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(2)
                                Dim EsfuerzoVerticalPromedio As Double
                                Dim EsfuerzoTransversalPromedio As Double
                                Dim esfuerzoLongitudinalPromedio As Double

                                EsfuerzoVerticalPromedio = (-obtener_esfuerzos.GetEsfuerzoVertical())
                                If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                esfuerzoLongitudinalPromedio = obtener_esfuerzos.GetEsfuerzoLongitudinal()

                                If AP_ESPECIAL Then
                                    'Apoyo con conductores desequilibrados
                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 7 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 6 + (I * 5)))
                                Else
                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                End If
                            Next
                        End If
                    Next
                    ' When GetAplicarRLAT is True the 3H factor is fixed at 1.5; otherwise the
                    ' abnormal-hypothesis factor from the configuration is used.
                    COEFS = If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAplicarRLAT = True, 1.5, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)

                    For I = 0 To NumEsfZonas - 1
                        If Esfuerzo_Permanente_cable(I) > 0 Then
                            ' Same reserve formula, accumulated in R(2).
                            If Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100 > R(2) Then R(2) = Esfuerzo_Permanente_cable(I) * COEFS / ARRAY1(I) * 100
                        Else
                            If (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100 > R(2) Then R(2) = (-Esfuerzo_Permanente_cable(I) * COEFS / Esfuerzo_Vien_cab(I)) * 100
                        End If
                    Next I 'Comprueba hipótesis 3H
                    If R(2) > 100 Then
                        LLAVE1 = True
                    End If
                End If
            End If
            ' Functions other than 4 run the per-cable 4H check and the earth-wire breakage.
            ' Function 4 takes the Else branch, which uses the breakage cases stored on the
            ' special support.
            If Not apoyo.GetIndexFuncion = 4 Then

                If Not LLAVE1 Then

                    ' 4H also uses wind factor 0 and reads only its active flag.
                    Select Case numero_zonas_izq
                        Case 0
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion4H.GetActivo
                        Case 1
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion4H.GetActivo
                        Case 2
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion4H.GetActivo
                        Case 3
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion4H.GetActivo
                    End Select


                    If A Then
                        ' 4H uses the abnormal-hypothesis factor without the RLAT override of 3H.
                        ' The earth-wire block below inherits this value.
                        COEFS = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal
                        ' One case per cable point that is not an earth wire; the earth wires are
                        ' the last points of the vector. With 5 points and 2 earth wires, CABNP1
                        ' runs from 0 to 2.
                        For CABNP1 = 0 To (NumPuntosCable - MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra - 1)
                            ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)
                            'Fuerzos admisibles 4H
                            For I1 = 0 To NumEsfZonas - 1
                                'Dos cableados tierra equilibrado
                                Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))
                                ' In the halved branch the longitudinal sum is not built here; it
                                ' is taken per point inside the second loop.
                                If apoyo.GetIndexArmado = 1 Or apoyo.GetIndexArmado = 3 Or apoyo.GetIndexArmado = 4 Then
                                    Dim EsfuerzoVerticalPromedio As Double = 0
                                    Dim EsfuerzoTransversalPromedio As Double = 0
                                    Dim esfuerzoLongitudinalPromedio As Double = 0

                                    For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                        If I = CABNP1 Then
                                            EsfuerzoVerticalPromedio += (-apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoVertical())
                                            EsfuerzoTransversalPromedio += Math.Abs(apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoTransversal())
                                        Else
                                            EsfuerzoVerticalPromedio += (-apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoVertical())
                                            EsfuerzoTransversalPromedio += Math.Abs(apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoTransversal())
                                        End If
                                    Next

                                    ' Both sums are halved as in 1H. A broken vertical of 150 and
                                    ' an intact one of 250 give -200.
                                    EsfuerzoVerticalPromedio = EsfuerzoVerticalPromedio / 2
                                    EsfuerzoTransversalPromedio = EsfuerzoTransversalPromedio / 2

                                    For I = 0 To UBound(apoyo.GetVectorPuntosCable()) - 1
                                        ' Under FON 3 every point's longitudinal force comes from
                                        ' index 4, and the broken point adds nothing because its
                                        ' stress is assigned to itself.
                                        If FON = 3 Then 'SI ES G1.7 CASO RURAL
                                            esfuerzoLongitudinalPromedio = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoLongitudinal()
                                            If I = CABNP1 Then
                                                Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_cable(I1)
                                            Else
                                                Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                            End If
                                        Else 'SI ES G1.6 CASO RURAL
                                            ' Otherwise the longitudinal force comes from index 3.
                                            ' The broken point adds all three terms, and the
                                            ' others add the vertical and twice the transversal
                                            ' with no longitudinal term.
                                            esfuerzoLongitudinalPromedio = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoLongitudinal()
                                            If I = CABNP1 Then
                                                Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                            Else
                                                ' With a halved transversal of 40, the doubled term
                                                ' adds 2 * 40 / 500 = 0.16 times column 4+5I.
                                                Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (2 * EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)))
                                            End If
                                        End If
                                    Next
                                Else
                                    ' Per-point branch: the broken point uses its index 3 forces
                                    ' and every other point its index 4 forces, each with the -300
                                    ' cap.
                                    For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                        obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3)
                                        obtener_esfuerzos_temp = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4)
                                        Dim EsfuerzoVerticalPromedio As Double
                                        Dim EsfuerzoTransversalPromedio As Double
                                        Dim esfuerzoLongitudinalPromedio As Double

                                        If I = CABNP1 Then
                                            EsfuerzoVerticalPromedio = (-obtener_esfuerzos.GetEsfuerzoVertical())
                                            If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                            EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                            esfuerzoLongitudinalPromedio = obtener_esfuerzos.GetEsfuerzoLongitudinal()
                                        Else
                                            EsfuerzoVerticalPromedio = (-obtener_esfuerzos_temp.GetEsfuerzoVertical())
                                            If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                            EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos_temp.GetEsfuerzoTransversal())
                                            esfuerzoLongitudinalPromedio = obtener_esfuerzos_temp.GetEsfuerzoLongitudinal()
                                        End If

                                        Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                    Next
                                End If

                            Next

                            ' Reserve of this broken-cable case. R(3) keeps the maximum over all
                            ' zones and all cases.
                            For I1 = 0 To NumEsfZonas - 1
                                If Esfuerzo_Permanente_cable(I1) > 0 Then
                                    If Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100 > R(3) Then R(3) = Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100
                                Else
                                    If (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100 > R(3) Then R(3) = (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100
                                End If
                            Next I1
                        Next CABNP1

                        ' Tested once after every broken-cable case, so the worst case decides.
                        If R(3) > 100 Then
                            LLAVE1 = True
                        End If
                    End If
                End If

                'Rotura de los cables de tierra
                If Not LLAVE1 Then
                    ' Earth-wire breakage: CABNP1 takes the indices of the last
                    ' GetNumPredCablesTierra points, for example 3 and 4 for 5 points and 2 earth
                    ' wires. This block has no test of A and reuses VIENTO and COEFS as last
                    ' assigned.
                    For CABNP1 = NumPuntosCable - MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra To NumPuntosCable - 1
                        ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)
                        For I1 = 0 To NumEsfZonas - 1
                            ' After a known zone index, VIENTO still holds its 4H value of 0, so
                            ' only column 0 seeds each zone.
                            Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))
                            ' Same force selection as 4H: index 3 for the broken earth wire and
                            ' index 4 for every other point.
                            If apoyo.GetIndexArmado = 1 Or apoyo.GetIndexArmado = 3 Or apoyo.GetIndexArmado = 4 Then
                                Dim EsfuerzoVerticalPromedio As Double = 0
                                Dim EsfuerzoTransversalPromedio As Double = 0
                                Dim esfuerzoLongitudinalPromedio As Double = 0

                                For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                    If I = CABNP1 Then
                                        EsfuerzoVerticalPromedio += (-apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoVertical())
                                        EsfuerzoTransversalPromedio += Math.Abs(apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoTransversal())
                                    Else
                                        EsfuerzoVerticalPromedio += (-apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoVertical())
                                        EsfuerzoTransversalPromedio += Math.Abs(apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoTransversal())
                                    End If
                                Next

                                EsfuerzoVerticalPromedio = EsfuerzoVerticalPromedio / 2
                                EsfuerzoTransversalPromedio = EsfuerzoTransversalPromedio / 2

                                For I = 0 To UBound(apoyo.GetVectorPuntosCable()) - 1
                                    If FON = 3 Then 'SI ES G1.7 CASO RURAL
                                        esfuerzoLongitudinalPromedio = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4).GetEsfuerzoLongitudinal()
                                        If I = CABNP1 Then
                                            Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_cable(I1)
                                        Else
                                            Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                        End If
                                    Else 'SI ES G1.6 CASO RURAL
                                        esfuerzoLongitudinalPromedio = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3).GetEsfuerzoLongitudinal()
                                        If I = CABNP1 Then
                                            Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                        Else
                                            Esfuerzo_Permanente_cable(I1) += ((-EsfuerzoVerticalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (2 * EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)))
                                        End If
                                    End If
                                Next
                            Else
                                ' Per-point case with the -300 cap, identical in form to the 4H
                                ' conductor branch.
                                For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                    obtener_esfuerzos = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(3)
                                    obtener_esfuerzos_temp = apoyo.GetVectorPuntosCable()(I).GetEsfuerzos()(4)
                                    Dim EsfuerzoVerticalPromedio As Double
                                    Dim EsfuerzoTransversalPromedio As Double
                                    Dim esfuerzoLongitudinalPromedio As Double

                                    If I = CABNP1 Then
                                        EsfuerzoVerticalPromedio = (-obtener_esfuerzos.GetEsfuerzoVertical())
                                        If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                        EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos.GetEsfuerzoTransversal())
                                        esfuerzoLongitudinalPromedio = obtener_esfuerzos.GetEsfuerzoLongitudinal()
                                    Else
                                        EsfuerzoVerticalPromedio = (-obtener_esfuerzos_temp.GetEsfuerzoVertical())
                                        If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                        EsfuerzoTransversalPromedio = Math.Abs(obtener_esfuerzos_temp.GetEsfuerzoTransversal())
                                        esfuerzoLongitudinalPromedio = obtener_esfuerzos_temp.GetEsfuerzoLongitudinal()
                                    End If

                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                Next
                            End If

                        Next

                        ' Earth-wire reserves accumulate in R(4), as the maximum over zones and
                        ' broken earth wires.
                        For I1 = 0 To NumEsfZonas - 1
                            If Esfuerzo_Permanente_cable(I1) > 0 Then
                                If Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100 > R(4) Then R(4) = Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100
                            Else
                                If (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100 > R(4) Then R(4) = (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100
                            End If
                        Next I1
                    Next CABNP1
                End If
                ' This test sits outside the LLAVE1 guard, but R(4) changes only inside the block
                ' above.
                If R(4) > 100 Then
                    LLAVE1 = True
                End If
            Else
                ' Function 4: the special support supplies its own list of breakage cases instead
                ' of breaking each cable point in turn.
                If Not LLAVE1 Then

                    Select Case numero_zonas_izq
                        Case 0
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaA(FON).GetCondicion4H.GetActivo
                        Case 1
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaB(FON).GetCondicion4H.GetActivo
                        Case 2
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaC(FON).GetCondicion4H.GetActivo
                        Case 3
                            VIENTO = 0
                            A = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetcondicionesHipotesis.GetListaHipotesisZonaU(FON).GetCondicion4H.GetActivo
                    End Select

                    If A Then
                        ' Abnormal-hypothesis factor, as in the standard 4H.
                        COEFS = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal
                        ' Reassigned for every point inside the loop; it is Nothing only before
                        ' the first point.
                        Dim campos_cable_especial_1 As CCamposPuntoCableApoyoEspecial = Nothing
                        'Fuerzos admisibles 4H
                        For CABNP1 = 0 To apoyo.CantidadDeRoturas - 1

                            ReDim Esfuerzo_Permanente_cable(NumEsfZonas - 1)

                            For I1 = 0 To NumEsfZonas - 1
                                'Dos cableados tierra equilibrado
                                Esfuerzo_Permanente_cable(I1) = Esfuerzo_Permanente_tot_mas(I1, 0) + (VIENTO * (VelocidadViento / 120) ^ 2 * (Esfuerzo_Permanente_tot_mas(I1, 2)))
                                ' Every point, the last included, takes the forces of breakage
                                ' CABNP1 from its special fields.
                                For I = 0 To UBound(apoyo.GetVectorPuntosCable())
                                    campos_cable_especial_1 = apoyo.GetVectorPuntosCable()(I).GetCamposApoyoEspecial()
                                    Dim EsfuerzoVerticalPromedio As Double
                                    Dim EsfuerzoTransversalPromedio As Double
                                    Dim esfuerzoLongitudinalPromedio As Double

                                    ' GetEsfuerzosRotura() is indexed by the breakage case, so
                                    ' each point must hold at least CantidadDeRoturas entries.
                                    EsfuerzoVerticalPromedio = (-campos_cable_especial_1.GetEsfuerzosRotura()(CABNP1).GetEsfuerzoVertical())
                                    If EsfuerzoVerticalPromedio > -300 Then EsfuerzoVerticalPromedio = -300

                                    EsfuerzoTransversalPromedio = Math.Abs(campos_cable_especial_1.GetEsfuerzosRotura()(CABNP1).GetEsfuerzoTransversal())
                                    esfuerzoLongitudinalPromedio = campos_cable_especial_1.GetEsfuerzosRotura()(CABNP1).GetEsfuerzoLongitudinal()
                                    ' Same column mapping as the other hypotheses: longitudinal at
                                    ' 3+5I, transversal at 4+5I, vertical at 5+5I.
                                    Esfuerzo_Permanente_cable(I1) += (EsfuerzoVerticalPromedio / 500 * Esfuerzo_Permanente_tot_mas(I1, 5 + (I * 5)) + (EsfuerzoTransversalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 4 + (I * 5)) + (esfuerzoLongitudinalPromedio / 500) * Esfuerzo_Permanente_tot_mas(I1, 3 + (I * 5)))
                                Next

                            Next

                            ' Reserves of the special breakages go into R(3), the same slot as the
                            ' standard 4H.
                            For I1 = 0 To NumEsfZonas - 1
                                If Esfuerzo_Permanente_cable(I1) > 0 Then
                                    If Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100 > R(3) Then R(3) = Esfuerzo_Permanente_cable(I1) * COEFS / ARRAY1(I1) * 100
                                Else
                                    If (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100 > R(3) Then R(3) = (-Esfuerzo_Permanente_cable(I1) * COEFS / Esfuerzo_Vien_cab(I1)) * 100
                                End If
                            Next I1

                        Next

                    End If
                End If
                'Comprueba resto de hipótesis
                If R(3) > 100 Then
                    LLAVE1 = True
                End If
            End If

            ' True only when no checked hypothesis left a reserve above 100.
            If LLAVE1 Then
                Return False
            Else
                Return True
            End If

        End Function

    End Class
End Module
