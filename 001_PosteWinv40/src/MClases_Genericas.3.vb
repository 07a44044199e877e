' Chooses a catalogue support for one apoyo and returns a one-line log of the outcome. First it
' folds the loads of every cable point into per-hypothesis demands and gates them by the
' hypotheses active for the apoyo's zone. It then filters the in-memory "TABLA SELECCION" with one
' expression that holds every demand. If that finds nothing, it re-runs single criteria to build
' the reason text. Each candidate is then resolved against its family tables ("F", "PA", "PF" plus
' the family name) for height, weight, excavation and occupation, and failures are dropped. The
' survivors are sorted, the previous choice is kept if it still passes CalcularApoyo or a fresh
' one is picked, and the in-memory query state is reset last. Option Compare Text makes the string
' = and Select Case tests below case-insensitive, such as zone "a" matching "A", but it does not
' affect Array.IndexOf.
Option Compare Text

Imports PosteWin_v4._0.CConstantes
Imports PosteWin_v4._0.MClases_Genericas
Partial Public Module MClases_Genericas

#Region "Clases Genericas del Programa"
    Partial Public Class CGeneral

#Region " Construtor "
#End Region

#Region " Destructor "


#End Region

#Region " Propiedades "

#End Region

#Region " Metodos Generales de la Clases "

        ''' <summary>Esta función Elegiría el Apoyo que cumpla los requisitos</summary>
        ''' <returns>Devuelve el Log del Calculo</returns>
        ''' <remarks>Este Calculo no deberia de Realizar en la Clase General no permite separar las Funcionalidades)</remarks>
        Public Overridable Function ElegirApoyo(ByRef apoyo As CApoyo, ByVal tipoFundacion4P As Int32,
                                             ByVal tipoOrdenacion As Decimal, ByRef familiasABuscar() As String,
                                             ByVal tipoCruceta As String, ByRef hayAlgunApoyoParaElegir As Boolean) As String

            Dim puntoCable As CPuntoCable = Nothing
            Dim esfuerzo As CEsfuerzos
            ' Largest fourth-hypothesis longitudinal load among the cable points at or after index
            ' GetNumFases(). It starts at 0, so negative loads never raise it.
            Dim FRHT As Double = 0
            ' Largest fourth-hypothesis longitudinal load among the first GetNumFases() cable
            ' points. It is a maximum, not a sum.
            Dim FRC As Double = 0
            Dim datosTemporalesApoyoElegidoBuscado As CDatosTemporalesApoyoElegido = Nothing
            Dim vsderiv As Double
            Dim sentencia As String = ""
            Dim strSentencia As String = ""
            Dim dtApoyos As DataTable = Nothing
            Dim dtaKAlturaUtil As DataRow() = Nothing
            Dim dtaComprobacion As DataRow() = Nothing
            Dim dtaKAlturaF As DataRow() = Nothing
            Dim dtaPesosArmado As DataRow() = Nothing
            Dim dtaPesosFamilia As DataRow() = Nothing
            Dim esfuerzoTransversalH1 As Double = 0
            Dim esfuerzoTransversalH2 As Double = 0
            Dim esfuerzoTransversalH3 As Double = 0
            Dim esfuerzoLongitudinalH1 As Double = 0
            Dim esfuerzoLongitudinalH2 As Double = 0
            Dim esfuerzoLongitudinalH3 As Double = 0
            Dim EsfuerzoH1 As Double
            Dim EsfuerzoH2 As Double
            Dim EsfuerzoH3 As Double
            ' Largest vertical load over every hypothesis of every cable point. It is compared
            ' against `V Máxima` in the selection filter.
            Dim maxVertical As Double = 0
            Dim textoLog As String = ""
            Dim strRazon As String = ""
            Dim strDefecto1 As String = ""
            Dim dvApoyos As DataView = Nothing
            Dim alturaSueloCruceta As Double
            Dim alturaBuscada As Double
            Dim distanciaMinimaMasa As Double
            Dim rowApoyo As DataRow = Nothing
            Dim resultado As Boolean
            Dim hayError As Boolean
            ' Filled from GetVectorPorcentajes after a successful CalcularApoyo. Indexes 0 to 4 go
            ' to P1H, P2H, P3H, P4HRC and P4HRHT.
            Dim vectorPorcentajes As Double()
            ' Four-legged foundation dimensions read from the matched family row. They are
            ' declared once for the whole method, so they are not reset between candidates.
            Dim a4p As Double = 0
            Dim b4p As Double = 0
            Dim c4p As Double = 0
            Dim h4p As Double = 0
            Dim Hp As Double = 0
            ' Position in the candidate array. It advances only when the current candidate is
            ' kept, because a removal shifts the next candidate into the same slot.
            Dim indiceApoyo As Int32

            With apoyo

                ' Each cable point must expose at least four load entries, indexes 0 to 3, one per
                ' hypothesis 1H to 4H.
                For i As Int32 = 0 To .GetVectorPuntosCable().Count - 1

                    puntoCable = .GetVectorPuntosCable()(i)

                    For Each esfuerzo In puntoCable.GetEsfuerzos()

                        If esfuerzo.GetEsfuerzoVertical() > maxVertical Then maxVertical = esfuerzo.GetEsfuerzoVertical()

                    Next

                    ' Transverse and longitudinal loads are summed with their signs over all cable
                    ' points, and the absolute value is taken only later. Opposing loads therefore
                    ' cancel: transverse 100 and -40 give 60, not 140.
                    esfuerzoTransversalH1 += puntoCable.GetEsfuerzos()(0).GetEsfuerzoTransversal()
                    esfuerzoLongitudinalH1 += puntoCable.GetEsfuerzos()(0).GetEsfuerzoLongitudinal()
                    esfuerzoTransversalH2 += puntoCable.GetEsfuerzos()(1).GetEsfuerzoTransversal()
                    esfuerzoLongitudinalH2 += puntoCable.GetEsfuerzos()(1).GetEsfuerzoLongitudinal()
                    esfuerzoTransversalH3 += puntoCable.GetEsfuerzos()(2).GetEsfuerzoTransversal()
                    esfuerzoLongitudinalH3 += puntoCable.GetEsfuerzos()(2).GetEsfuerzoLongitudinal()

                    ' Cable points are split by position: the first GetNumFases() feed FRC and the
                    ' rest feed FRHT. With 3 phases and 4 points, i = 0 to 2 update FRC and i = 3
                    ' updates FRHT.
                    If i < datosGenerales.GetNumFases() Then

                        If puntoCable.GetEsfuerzos()(3).GetEsfuerzoLongitudinal() > FRC Then FRC = puntoCable.GetEsfuerzos()(3).GetEsfuerzoLongitudinal()

                    Else

                        If puntoCable.GetEsfuerzos()(3).GetEsfuerzoLongitudinal() > FRHT Then FRHT = puntoCable.GetEsfuerzos()(3).GetEsfuerzoLongitudinal()

                    End If

                Next

                ' Only entry 0 of each zone's hypothesis list is read. Any zone text other than A,
                ' B or C, including an empty one, falls through to the U list.
                Select Case apoyo.GetTextZona()

                    Case "A"

                        ' An inactive hypothesis sets its demand to 0, so the later "H1>=0" style
                        ' filter accepts any row for that hypothesis. Example: transverse -300 and
                        ' longitudinal 120 give EsfuerzoH1 = 420 when active.
                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaA()(0).GetCondicion1H().GetActivo() Then
                            EsfuerzoH1 = Math.Abs(esfuerzoTransversalH1) + Math.Abs(esfuerzoLongitudinalH1)
                        Else
                            EsfuerzoH1 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaA()(0).GetCondicion2H().GetActivo() Then
                            EsfuerzoH2 = Math.Abs(esfuerzoTransversalH2) + Math.Abs(esfuerzoLongitudinalH2)
                        Else
                            EsfuerzoH2 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaA()(0).GetCondicion3H().GetActivo() Then
                            EsfuerzoH3 = Math.Abs(esfuerzoTransversalH3) + Math.Abs(esfuerzoLongitudinalH3)
                        Else
                            EsfuerzoH3 = 0
                        End If

                        ' Hypothesis 4H governs both rupture demands together: when it is
                        ' inactive, FRC and FRHT are both cleared.
                        If Not parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaA()(0).GetCondicion4H().GetActivo() Then
                            FRC = 0
                            FRHT = 0
                        End If

                    Case "B"

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaB()(0).GetCondicion1H().GetActivo() Then
                            EsfuerzoH1 = Math.Abs(esfuerzoTransversalH1) + Math.Abs(esfuerzoLongitudinalH1)
                        Else
                            EsfuerzoH1 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaB()(0).GetCondicion2H().GetActivo() Then
                            EsfuerzoH2 = Math.Abs(esfuerzoTransversalH2) + Math.Abs(esfuerzoLongitudinalH2)
                        Else
                            EsfuerzoH2 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaB()(0).GetCondicion3H().GetActivo() Then
                            EsfuerzoH3 = Math.Abs(esfuerzoTransversalH3) + Math.Abs(esfuerzoLongitudinalH3)
                        Else
                            EsfuerzoH3 = 0
                        End If

                        ' Same gating as zone A, but read from the zone B hypothesis list.
                        If Not parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaB()(0).GetCondicion4H().GetActivo() Then
                            FRC = 0
                            FRHT = 0
                        End If

                    Case "C"

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaC()(0).GetCondicion1H().GetActivo() Then
                            EsfuerzoH1 = Math.Abs(esfuerzoTransversalH1) + Math.Abs(esfuerzoLongitudinalH1)
                        Else
                            EsfuerzoH1 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaC()(0).GetCondicion2H().GetActivo() Then
                            EsfuerzoH2 = Math.Abs(esfuerzoTransversalH2) + Math.Abs(esfuerzoLongitudinalH2)
                        Else
                            EsfuerzoH2 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaC()(0).GetCondicion3H().GetActivo() Then
                            EsfuerzoH3 = Math.Abs(esfuerzoTransversalH3) + Math.Abs(esfuerzoLongitudinalH3)
                        Else
                            EsfuerzoH3 = 0
                        End If

                        ' Same gating as zone A, but read from the zone C hypothesis list.
                        If Not parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaC()(0).GetCondicion4H().GetActivo() Then
                            FRC = 0
                            FRHT = 0
                        End If

                    Case Else

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaU()(0).GetCondicion1H().GetActivo() Then
                            EsfuerzoH1 = Math.Abs(esfuerzoTransversalH1) + Math.Abs(esfuerzoLongitudinalH1)
                        Else
                            EsfuerzoH1 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaU()(0).GetCondicion2H().GetActivo() Then
                            EsfuerzoH2 = Math.Abs(esfuerzoTransversalH2) + Math.Abs(esfuerzoLongitudinalH2)
                        Else
                            EsfuerzoH2 = 0
                        End If

                        If parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaU()(0).GetCondicion3H().GetActivo() Then
                            EsfuerzoH3 = Math.Abs(esfuerzoTransversalH3) + Math.Abs(esfuerzoLongitudinalH3)
                        Else
                            EsfuerzoH3 = 0
                        End If

                        ' Same gating, read from the U list for every zone that is not A, B or C.
                        If Not parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaU()(0).GetCondicion4H().GetActivo() Then
                            FRC = 0
                            FRHT = 0
                        End If

                End Select

                ' Only the first cable point decides the insulator. Position -1 means there is no
                ' previous conductor, so the next conductor's insulator is used instead.
                If .GetVectorPuntosCable()(0).GetPosConductorAnterior() <> -1 Then

                    ' The suspension insulator length is added only when GetIndexFuncion() is 0;
                    ' otherwise the apoyo height is used alone. Example: height 10 and insulator
                    ' 1.2 give 11.2.
                    alturaSueloCruceta = .GetAltura() + If(.GetIndexFuncion() = 0, General.GetListadoConductoresEnLinea().ElementAtOrDefault(.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension().GetLongitud(), 0)

                Else

                    alturaSueloCruceta = .GetAltura() + If(.GetIndexFuncion() = 0, General.GetListadoConductoresEnLinea().ElementAtOrDefault(.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension().GetLongitud(), 0)

                End If

                distanciaMinimaMasa = .GetDistanciaMinimaMasa()

#Region "Buscar apoyo que cumpla la separación lateral por manipulación = b"

                ' strDefecto1 is a filter term on column b, the lateral separation. It is attached
                ' both to the main query and to the first diagnostic query.
                If .GetIndexCircuitoPredominante() = ENTIDADES_CIRCUITO.SIMPLE Then

                    Select Case .GetIndexArmado()

                        Case ENTIDADES_ARMADO.SUSPENSION

                            ' Only the Del term is multiplied by 1.15 before the halving. Example:
                            ' LSuspMaxima 1.0 and Del 0.4 give (1.0 + 0.46) / 2 = 0.73, so the
                            ' term is "b> .73". Str puts a leading space before non-negative
                            ' numbers, and the Replace turns any comma into a point.
                            strDefecto1 = "b>" & Str((General.GetLSuspMaxima() + General.CalcularDel(General.GetDatosGenerales().GetTensionNominal()) * 1.15) / 2).Replace(",", ".")

                        Case ENTIDADES_ARMADO.AMARRE

                            ' Anchoring on a single circuit needs the full, unhalved separation:
                            ' with the same numbers, b > 1.46.
                            strDefecto1 = "b>" & Str(General.GetLSuspMaxima() + General.CalcularDel(General.GetDatosGenerales().GetTensionNominal()) * 1.15).Replace(",", ".")

                        ' Single-crossarm arrangements add no separation requirement on b.
                        Case ENTIDADES_ARMADO.AL, ENTIDADES_ARMADO.SA_SIMPLE, ENTIDADES_ARMADO.AMARRE_SIMPLE

                            strDefecto1 = "b>=0"

                        Case Else

                            strDefecto1 = "b>=0"

                    End Select

                ElseIf .GetIndexCircuitoPredominante() = ENTIDADES_CIRCUITO.DOBLE Then

                    Select Case .GetIndexArmado()

                        ' On a double circuit, suspension and AL arrangements both need the full
                        ' unhalved separation.
                        Case ENTIDADES_ARMADO.SUSPENSION, ENTIDADES_ARMADO.AL

                            strDefecto1 = "b>" & Str(General.GetLSuspMaxima() + General.CalcularDel(General.GetDatosGenerales().GetTensionNominal()) * 1.15).Replace(",", ".")

                        Case Else

                            strDefecto1 = "b>=0"

                    End Select

                Else

                    strDefecto1 = "b>=0"

                End If

#End Region

                ' This snapshot of every search input is compared with the snapshot stored on the
                ' apoyo. When it matches and a support is already selected, the whole search is
                ' skipped.
                datosTemporalesApoyoElegidoBuscado = New CDatosTemporalesApoyoElegido()
                datosTemporalesApoyoElegidoBuscado.SetArmado(.GetTextArmado())
                datosTemporalesApoyoElegidoBuscado.SetD(MaxDouble(.GetDistanciaEntreFasesMaxima(), .GetDistMinFases()))
                datosTemporalesApoyoElegidoBuscado.SetDm(distanciaMinimaMasa)
                datosTemporalesApoyoElegidoBuscado.SetF1H(EsfuerzoH1)
                datosTemporalesApoyoElegidoBuscado.SetF2H(EsfuerzoH2)
                datosTemporalesApoyoElegidoBuscado.SetF3H(EsfuerzoH3)
                ' The family array is cloned so that later edits to the caller's array, which is
                ' passed ByRef, do not change the stored snapshot.
                datosTemporalesApoyoElegidoBuscado.SetFamilia(familiasABuscar.Clone())
                datosTemporalesApoyoElegidoBuscado.SetAplicar3HEnEjeApoyo(General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetAplicar3HEnEjeApoyo())
                datosTemporalesApoyoElegidoBuscado.Setbstr(strDefecto1)
                datosTemporalesApoyoElegidoBuscado.SetFRC(FRC)
                datosTemporalesApoyoElegidoBuscado.SetFRHT(FRHT)
                datosTemporalesApoyoElegidoBuscado.SetNHilosTierra(General.GetDatosGenerales().GetNumPredCablesTierra())
                datosTemporalesApoyoElegidoBuscado.SetOrdenacion(tipoOrdenacion)
                datosTemporalesApoyoElegidoBuscado.SetTipoCruceta(tipoCruceta)
                datosTemporalesApoyoElegidoBuscado.SetTipoFundacion4p(tipoFundacion4P)
                datosTemporalesApoyoElegidoBuscado.SetAlturaSueloCruceta(alturaSueloCruceta)
                datosTemporalesApoyoElegidoBuscado.SetVMax(maxVertical)

                'solo cogerá datos temporales de otro apoyo seleccionado cuando el tipo de crucetas sea el mismo. A la hora
                'de mostrar un cambio entre dos apoyos se muestra los dos tipos de cruceta elegidos cuando no se elegia 
                'los datos temporales del otro apoyo
                If Not (.GetHayApoyoSeleccionado() AndAlso datosTemporalesApoyoElegidoBuscado.SonInguales(.GetDatosTemporalesApoyoElegido())) Then

                    ' Builds an OR group with one parenthesised term per family. Example: families
                    ' X and Y give "((FAMILIA='X') OR (FAMILIA='Y'))".
                    strSentencia = "("

                    For indiceFamilia As Int32 = 0 To familiasABuscar.Count - 1

                        If indiceFamilia > 0 Then strSentencia &= " OR "

                        strSentencia = strSentencia & "(FAMILIA='" & familiasABuscar(indiceFamilia) & "'"

                        ' The crossarm suffix restriction applies only when every condition holds:
                        ' the family is listed in FAMILIA_ELEGIR_TIPOS_CRUCETAS (an ordinal,
                        ' case-sensitive match), the crossarm type is not TIPOS_CRUCETAS(2), the
                        ' circuit is single, and the arrangement is not a single-crossarm one.
                        If Array.IndexOf(FAMILIA_ELEGIR_TIPOS_CRUCETAS, familiasABuscar(indiceFamilia)) >= 0 AndAlso tipoCruceta <> TIPOS_CRUCETAS(2) AndAlso
                            .GetIndexCircuitoPredominante() = ENTIDADES_CIRCUITO.SIMPLE AndAlso .GetIndexArmado() <> ENTIDADES_ARMADO.SA_SIMPLE AndAlso
                            .GetIndexArmado() <> ENTIDADES_ARMADO.AMARRE_SIMPLE Then

                            strSentencia = strSentencia & " AND Sufijo='CRUCETAS " & tipoCruceta & "'"

                        End If

                        strSentencia &= ")"

                    Next

                    strSentencia &= ")"

                    ' Every requirement becomes a "column >= demand" test. Loads are rounded with
                    ' Math.Round, which rounds halves to even, so 2.5 gives 2. H3 is tested a
                    ' second time, against H3Eje instead when the axis option is on.
                    sentencia = "`Tipo Armado`='" & .GetTextArmado() & "' AND `V Máxima`>=" & Str(maxVertical).Replace(",", ".") _
                     & " AND D>=" & Str(MaxDouble(.GetDistanciaEntreFasesMaxima(), .GetDistMinFases())).Replace(",", ".") _
                     & " AND `Nº hilos de tierra`>=" & General.GetDatosGenerales().GetNumPredCablesTierra() & " AND H1>=" & Math.Round(EsfuerzoH1, 0) & " AND H2>=" & Math.Round(EsfuerzoH2, 0) & " AND H3>=" & Math.Round(EsfuerzoH3, 0) _
                     & " AND " & If(parametrosDeCalculo.GetcondicionesHipotesis().GetAplicar3HEnEjeApoyo(), "H3Eje", "H3") & ">=" & Math.Round(EsfuerzoH3, 0) & " AND RCond>=" & Math.Round(FRC, 0) & " AND RHT>=" & Math.Round(FRHT, 0) _
                     & " AND Dm>=" & Str(distanciaMinimaMasa).Replace(",", ".") & " AND `Altura suelo_cruceta`>=" & Str(alturaSueloCruceta).Replace(",", ".") _
                     & " AND " & strSentencia & " AND " & strDefecto1

                    ' Candidates come back ordered by family, designation and arm designation, and
                    ' the later per-row processing keeps that order.
                    dtaKAlturaUtil = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "Familia ASC,Denominación ASC,Den armado ASC")

                    ' When nothing passes, each criterion is re-tested alone together with the
                    ' family group. Every criterion that alone yields no rows adds a clause to
                    ' strRazon. The first clause opens " ( " and later ones add ", ".
                    If dtaKAlturaUtil.Count = 0 Then

                        ' This check combines the b separation term with the family filter, so an
                        ' empty result means no support in these families has enough crossarm
                        ' separation.
                        sentencia = strSentencia & " AND " & strDefecto1

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por separación entre crucetas"

                            Else

                                strRazon += ", Por separación entre crucetas"

                            End If

                        End If

                        sentencia = strSentencia & " AND `Tipo Armado`='" & .GetTextArmado() & "'"

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por tipo de armado"

                            Else

                                strRazon += ", Por tipo de armado"

                            End If

                        End If

                        sentencia = strSentencia & " AND `V Máxima`>=" & Str(maxVertical).Replace(",", ".")

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por Carga Vertical Elevada"

                            Else

                                strRazon += ", Por Carga Vertical Elevada"

                            End If

                        End If

                        sentencia = strSentencia & " AND D>=" & Str(MaxDouble(.GetDistanciaEntreFasesMaxima(), .GetDistMinFases())).Replace(",", ".")

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por Distancia entre fases"

                            Else

                                strRazon += ", Por Distancia entre fases"

                            End If

                        End If

                        sentencia = strSentencia & " AND `Nº hilos de tierra`>=" & General.GetDatosGenerales().GetNumPredCablesTierra()

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por Número de hilos de tierra"

                            Else

                                strRazon += ", Por Número de hilos de tierra"

                            End If

                        End If

                        ' All force criteria are tested together here, so this step cannot tell
                        ' which hypothesis failed.
                        sentencia = strSentencia & " AND H1>=" & Math.Round(EsfuerzoH1, 0) & " AND H2>=" & Math.Round(EsfuerzoH2, 0) & " AND H3>=" & Math.Round(EsfuerzoH3, 0) _
                        & " AND " & If(General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetAplicar3HEnEjeApoyo(), "H3Eje", "H3") & ">=" & Math.Round(EsfuerzoH3, 0) & " AND RCond>=" & Math.Round(FRC, 0) & " AND RHT>=" & Math.Round(FRHT, 0)

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por Esfuerzo"

                            Else

                                strRazon += ", Por Esfuerzo"

                            End If

                        End If

                        sentencia = strSentencia & " AND Dm>=" & Str(distanciaMinimaMasa).Replace(",", ".")

                        dtaComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sentencia, "")

                        If dtaComprobacion.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por Distancia a Masa"

                            Else

                                strRazon += ", Por Distancia a Masa"

                            End If

                        End If

                    End If

                    ' Candidates exist only if the full filter matched. In that case strRazon is
                    ' still empty on entry.
                    If dtaKAlturaUtil.Count > 0 Then

                        ' The array returned by EliminarAlturasSuperiores replaces the candidate
                        ' list before each row is resolved.
                        dtaKAlturaUtil = EliminarAlturasSuperiores(dtaKAlturaUtil)

                        'Soloquitaré apoyos superiores según el tipo de Altura cuando sea necesario, cuando la Altura Fuste o K terreno se haya sustituido por Altura suelo-cruceta
                        'para el archivo puede ser con cambio a alguna de las dos primeras pero en tablas se sustituirá solo por aquella Altura suelo-cruceta con el archivo anterior
                        'necesario 
                        indiceApoyo = 0

                        ' Rows edited below, such as heights, weight, excavation and foundation
                        ' data, are the same DataRow objects that are later copied into dtApoyos.
                        Do While indiceApoyo < dtaKAlturaUtil.Count

                            rowApoyo = dtaKAlturaUtil(indiceApoyo)

                            'La Altura suelo cruceta en la que comprar está por encima de la de la Tabla de Selección
                            hayError = False

                            ' The height type of each catalogue row decides how the required
                            ' height maps to the family table's `Altura identificativa`.
                            Select Case rowApoyo("Tipo de altura")

                                Case TIPOS_DE_ALTURA(ENTIDADES_TIPO_ALTURA.Util)

                                    ' A null Extensión counts as 0.
                                    vsderiv = If(Not IsDBNull(rowApoyo("Extensión")), rowApoyo("Extensión"), 0)

                                    ' Single-crossarm arrangements add the b separation once;
                                    ' every other arrangement adds it twice, plus 0.6 when the
                                    ' suffix equals SUFIJOS_CRUCETA(0).
                                    If (.GetIndexCircuitoPredominante() = ENTIDADES_CIRCUITO.SIMPLE And (.GetIndexArmado() = ENTIDADES_ARMADO.SA_SIMPLE Or
                                        .GetIndexArmado() = ENTIDADES_ARMADO.AMARRE_SIMPLE)) Or (.GetIndexCircuitoPredominante() = ENTIDADES_CIRCUITO.DOBLE And
                                                .GetIndexArmado() = ENTIDADES_ARMADO.SA_SIMPLE) Then

                                        alturaBuscada = alturaSueloCruceta + rowApoyo("b") - vsderiv
                                        resultado = True

                                    Else

                                        ' Example: suelo-cruceta 11.2, b 1.5, Extensión 0.5 and a
                                        ' matching suffix give 11.2 + 3.0 - 0.5 + 0.6 = 14.3 as
                                        ' the identifying height sought.
                                        alturaBuscada = alturaSueloCruceta + 2 * rowApoyo("b") - vsderiv + If(rowApoyo("Sufijo").ToString() = SUFIJOS_CRUCETA(0), 0.6, 0)
                                        resultado = False

                                    End If

                                    'Solo puedo buscar en función del tipo de armado y ya que todos los soportes a usar son de la misma familia por la 
                                    'comprobación anterior de búsqueda de apoyos por tipos de armado es este mismo y un único tipo de nombre  

                                    sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND " & "k=" & .GetTextKTerreno() & " AND " &
                                                  "`Altura identificativa`>=" & alturaBuscada

                                    ' Picks the shortest identifying height of this designation,
                                    ' for the apoyo's k ground value, that reaches the height
                                    ' sought. Sorting ascending puts it in row 0.
                                    dtaKAlturaF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & rowApoyo("Familia"), sentencia.Replace(",", "."), "Altura identificativa ASC")

                                    If dtaKAlturaF.Count > 0 Then

                                        If resultado Then

                                            ' Converts the catalogue height back to a
                                            ' suelo-cruceta height. resultado records which of the
                                            ' two formulas was used to go forward.
                                            rowApoyo("Altura suelo_cruceta") = dtaKAlturaF(0)("Altura identificativa") + vsderiv - rowApoyo("b")

                                        Else

                                            ' Continuing the example, identifying height 15 gives
                                            ' 15 + 0.5 - 3.0 - 0.6 = 11.9.
                                            rowApoyo("Altura suelo_cruceta") = dtaKAlturaF(0)("Altura identificativa") + vsderiv - 2 * rowApoyo("b") - If(rowApoyo("Sufijo").ToString() = SUFIJOS_CRUCETA(0), 0.6, 0)

                                        End If

                                        ' Altura Total is stored because the weight lookup for
                                        ' this height type matches on `Altura total`.
                                        rowApoyo("Altura Total") = dtaKAlturaF(0)("Altura total")

                                    Else

                                        hayError = True

                                    End If

                                Case TIPOS_DE_ALTURA(ENTIDADES_TIPO_ALTURA.UtilFuste)

                                    ' For this height type, the identifying height is compared
                                    ' directly with the suelo-cruceta height, with no offset.
                                    sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND " & "k=" & .GetTextKTerreno() & " AND " & "`Altura identificativa`>=" & alturaSueloCruceta

                                    dtaKAlturaF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & rowApoyo("Familia"), sentencia.Replace(",", "."), "Altura identificativa ASC ")

                                    If dtaKAlturaF.Count > 0 Then

                                        rowApoyo("Altura suelo_cruceta") = dtaKAlturaF(0)("Altura identificativa")
                                        ' Altura Fuste is stored because the weight lookup for
                                        ' this height type matches on `Altura fuste`.
                                        rowApoyo("Altura Fuste") = dtaKAlturaF(0)("Altura Fuste")

                                    Else

                                        hayError = True

                                    End If

                                Case Else

                                    ' Otherwise the row's own suelo-cruceta height must exist
                                    ' exactly in the family table. Single-foot supports match on
                                    ' k; four-legged supports match on Sigma ADM, Alfa and the
                                    ' foundation type chosen by tipoFundacion4P.
                                    If rowApoyo("Monol/4Patas") = TIPOS_SUJECION(ENTIDADES_TIPO_SUJECION.MONOPATA) Then

                                        sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND " & "k=" & .GetTextKTerreno() & " AND " & "`Altura identificativa`=" & rowApoyo("Altura suelo_cruceta")

                                        dtaKAlturaF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & rowApoyo("Familia"), sentencia.Replace(",", "."), "")

                                        If dtaKAlturaF.Count = 0 Then

                                            hayError = True

                                        End If

                                    Else

                                        sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND " & "`Sigma ADM`=" & .GetSigmaTerreno() & " AND " & "Alfa=" & .GetAlfaTerreno() & " and " & "`Altura identificativa`" &
                                            "=" & rowApoyo("Altura suelo_cruceta") & " AND " & "`Tipo 4p`='" & TIPOS_FUNDACION_4_PATAS(tipoFundacion4P) & "'"

                                        dtaKAlturaF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & rowApoyo("Familia"), sentencia.Replace(",", "."), "")

                                        If dtaKAlturaF.Count = 0 Then

                                            hayError = True

                                        Else

                                            maxVertical = 0

                                        End If

                                    End If

                            End Select

                            ' Every branch above sets dtaKAlturaF and flags hayError when it is
                            ' empty, so row 0 used below always exists.
                            If Not hayError Then

                                sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND " & "Armado='" & rowApoyo("Tipo Armado") & "' "

                                If (Not IsDBNull(rowApoyo("Den Armado"))) Then

                                    ' The arm designation narrows the arm weight lookup only when
                                    ' the catalogue row has one.
                                    sentencia = sentencia & " AND " & "`Den Armado`='" & rowApoyo("Den Armado") & "' "

                                End If

                                dtaPesosArmado = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PA" & rowApoyo("Familia"), sentencia, "")

                                If dtaPesosArmado.Count > 0 Then

                                    ' The body weight row is matched on whichever height column
                                    ' the row's height type fixed above.
                                    sentencia = "Denominación='" & rowApoyo("Denominación") & "' AND "

                                    Select Case rowApoyo("Tipo de altura")

                                        Case TIPOS_DE_ALTURA(ENTIDADES_TIPO_ALTURA.Util)

                                            sentencia &= "`Altura total`=" & Str(rowApoyo("Altura total")).Replace(",", ".")

                                        Case TIPOS_DE_ALTURA(ENTIDADES_TIPO_ALTURA.UtilFuste)

                                            sentencia &= "`Altura fuste`=" & Str(rowApoyo("Altura fuste")).Replace(",", ".")

                                        Case Else

                                            sentencia &= "`Altura suelo_cruceta`=" & Str(rowApoyo("Altura suelo_cruceta")).Replace(",", ".")

                                    End Select

                                    dtaPesosFamilia = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PF" & rowApoyo("Familia"), sentencia, "")

                                    If dtaPesosFamilia.Count > 0 Then

                                        ' Total weight is the arm weight plus the body weight. It
                                        ' is one of the three sort keys used later.
                                        rowApoyo("Peso") = dtaPesosArmado(0)("Peso") + dtaPesosFamilia(0)("Peso")

                                        ' Single foot: excavation is am² × hm and occupation is
                                        ' am². Example: am 1.2 and hm 2 give 2.88 and 1.44.
                                        If rowApoyo("MONOL/4PATAS") = TIPOS_SUJECION(ENTIDADES_TIPO_SUJECION.MONOPATA) Then

                                            rowApoyo("Excavación") = (dtaKAlturaF(0)("am") ^ 2) * dtaKAlturaF(0)("hm")
                                            rowApoyo("Ocupación") = (dtaKAlturaF(0)("am")) ^ 2

                                        Else

                                            ' A null dimension is written back as 0 into the
                                            ' family row, and the local variable keeps its current
                                            ' value.
                                            If Not IsDBNull(dtaKAlturaF(0)("b4p")) Then

                                                b4p = dtaKAlturaF(0)("b4p")

                                            Else

                                                dtaKAlturaF(0)("b4p") = 0

                                            End If

                                            If Not IsDBNull(dtaKAlturaF(0)("a4p")) Then

                                                a4p = dtaKAlturaF(0)("a4p")

                                            Else

                                                dtaKAlturaF(0)("a4p") = 0

                                            End If

                                            If Not IsDBNull(dtaKAlturaF(0)("h4p")) Then

                                                h4p = dtaKAlturaF(0)("h4p")

                                            Else

                                                dtaKAlturaF(0)("h4p") = 0

                                            End If

                                            If Not IsDBNull(dtaKAlturaF(0)("Hp")) Then

                                                Hp = dtaKAlturaF(0)("Hp")

                                            Else

                                                dtaKAlturaF(0)("Hp") = 0

                                            End If

                                            If Not IsDBNull(dtaKAlturaF(0)("c4p")) Then

                                                c4p = dtaKAlturaF(0)("c4p")

                                            Else

                                                dtaKAlturaF(0)("c4p") = 0

                                            End If

                                            Select Case tipoFundacion4P

                                                ' Four legs, each a truncated pyramid of height h4p
                                                ' plus a prism of height Hp - h4p; Math.Sqrt(b²a²)
                                                ' equals a·b for positive sizes. Example: a 1, b 2,
                                                ' h4p 1.5, Hp 2 give ((1 + 4 + 2) × 0.5 + 0.5 × 1) ×
                                                ' 4 = 16.
                                                Case ENTIDADES_TIPO_SUJECION4P.TroncoPiramidal, ENTIDADES_TIPO_SUJECION4P.HN41_E23

                                                    rowApoyo("Excavación") = ((((b4p ^ 2 + a4p ^ 2 + Math.Sqrt(b4p ^ 2 * a4p ^ 2)) * (h4p / 3)) + ((Hp - h4p) * (a4p) ^ 2)) * 4)

                                                Case Else

                                                    ' Four legs, each a cylinder of diameter a4p over Hp
                                                    ' - h4p plus a cone frustum over h4p. With the same
                                                    ' numbers: (0.393 + 2.749) × 4 ≈ 12.57.
                                                    rowApoyo("Excavación") = (((Math.PI * (Hp - h4p) * (a4p) ^ 2) / 4) + ((((a4p) ^ 2 + (b4p) ^ 2 + a4p * b4p) * Math.PI * h4p) / 12)) * 4

                                            End Select

                                            ' Occupation is the square of c4p + a4p. Example: c 3
                                            ' and a 1 give 16.
                                            rowApoyo("Ocupación") = (c4p + a4p) ^ 2

                                        End If

                                        ' The foundation fields are copied onto the candidate only
                                        ' when not null. For a null field, 0 is written into the
                                        ' family row and the candidate's column is left as it was.
                                        If Not IsDBNull(dtaKAlturaF(0)("k")) Then

                                            rowApoyo("k") = dtaKAlturaF(0)("k")

                                        Else

                                            dtaKAlturaF(0)("k") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("hm")) Then

                                            rowApoyo("hFm") = dtaKAlturaF(0)("hm")

                                        Else

                                            dtaKAlturaF(0)("hm") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("am")) Then

                                            rowApoyo("aFm") = CDbl(dtaKAlturaF(0)("am"))

                                        Else

                                            dtaKAlturaF(0)("am") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("Sigma ADM")) Then

                                            rowApoyo("SigmaF4p") = dtaKAlturaF(0)("Sigma ADM")

                                        Else

                                            dtaKAlturaF(0)("Sigma ADM") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("Alfa")) Then

                                            rowApoyo("AlfaF4p") = dtaKAlturaF(0)("Alfa")

                                        Else

                                            dtaKAlturaF(0)("Alfa") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("Hp")) Then

                                            rowApoyo("HF4p") = dtaKAlturaF(0)("Hp")

                                        Else

                                            dtaKAlturaF(0)("Hp") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("h4p")) Then

                                            rowApoyo("hmF4p") = dtaKAlturaF(0)("h4p")

                                        Else

                                            dtaKAlturaF(0)("h4p") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("a4p")) Then

                                            rowApoyo("aF4p") = dtaKAlturaF(0)("a4p")

                                        Else

                                            dtaKAlturaF(0)("a4p") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("b4p")) Then

                                            rowApoyo("bF4p") = dtaKAlturaF(0)("b4p")

                                        Else

                                            dtaKAlturaF(0)("b4p") = 0

                                        End If

                                        If Not IsDBNull(dtaKAlturaF(0)("c4p")) Then

                                            rowApoyo("cF4p") = dtaKAlturaF(0)("c4p")

                                        Else

                                            dtaKAlturaF(0)("c4p") = 0

                                        End If

                                    Else

                                        hayError = True

                                    End If

                                Else

                                    hayError = True

                                End If

                            End If

                            ' A failing candidate is removed by shifting later rows left and
                            ' shrinking the array by one. The index is not advanced, so the
                            ' shifted row is checked next. When the last remaining row fails,
                            ' ReDim to -1 leaves an empty array.
                            If hayError Then

                                For t As Int32 = indiceApoyo To dtaKAlturaUtil.Count - 2 Step 1

                                    dtaKAlturaUtil(t) = dtaKAlturaUtil(t + 1)

                                Next

                                ReDim Preserve dtaKAlturaUtil(dtaKAlturaUtil.Count - 2)

                            Else

                                'Rebobina el indice para todos los apoyos que no hayan surgido problemas, de lo contrario se rebobina solas las posiciones que siuran problemas
                                indiceApoyo += 1

                            End If

                        Loop

                        ' Every full-filter match failed on height, ground type or weight data.
                        If dtaKAlturaUtil.Count = 0 Then

                            If String.IsNullOrEmpty(strRazon) Then

                                strRazon = " ( Por tipo de terreno o Altura"

                            Else

                                strRazon += ", Por tipo de terreno o Altura"

                            End If

                        End If

                        hayError = False

                        If dtaKAlturaUtil.Count > 0 Then

                            ' CopyToDataTable copies the surviving edited rows into a new table,
                            ' which is then sorted.
                            dtApoyos = dtaKAlturaUtil.CopyToDataTable()

                            dvApoyos = dtApoyos.DefaultView

                            ' Sorts by weight, occupation or excavation, with excavation as the
                            ' default. Ties go to the higher suelo-cruceta height first.
                            Select Case tipoOrdenacion

                                Case ENTIDADES_OREDEN_CALCULO_APOYO.PorPeso

                                    dvApoyos.Sort = "Peso ASC, Altura suelo_cruceta DESC"

                                Case ENTIDADES_OREDEN_CALCULO_APOYO.PorOcupacion

                                    dvApoyos.Sort = "Ocupación ASC, Altura suelo_cruceta DESC"

                                Case Else

                                    dvApoyos.Sort = "Excavación ASC, Altura suelo_cruceta DESC"


                            End Select

                            'Recuperamos el dtApoyos ordenado
                            dtApoyos = dvApoyos.ToTable()

                            ''''En esta seccion no se puede verificar si al elegir un apoyo aparentemente válido hay que modificar por ello se deja para la parte de mostrar
                            ''''pues allí estan los datos temporales de manera continua por si da pie a cambiar a otro espacio de apoyos

                            Dim poder As Boolean = True
                            ' -1 means the previous choice is not among the new candidates.
                            Dim apoyoAModificar As Int32 = -1

                            ' A previous choice is kept only if it is still among the candidates
                            ' and CalcularApoyo accepts it. Its percentages are then stored, and
                            ' the fresh search is skipped.
                            If .GetHayApoyoSeleccionado() Then

                                apoyoAModificar = GetPositionApoyoSeleccionado(dtApoyos, .GetApoyoSeleccionado())

                                If apoyoAModificar >= 0 Then

                                    'Si da dice que se puede modificar el apoyo lo deja como está
                                    If CalcularApoyo(dtApoyos.Rows(apoyoAModificar)("Archivo"), apoyo) Then

                                        dtApoyos.Rows(apoyoAModificar)("CALCULADO") = True
                                        vectorPorcentajes = .GetVectorPorcentajes()
                                        dtApoyos.Rows(apoyoAModificar)("P1H") = vectorPorcentajes(0)
                                        dtApoyos.Rows(apoyoAModificar)("P2H") = vectorPorcentajes(1)
                                        dtApoyos.Rows(apoyoAModificar)("P3H") = vectorPorcentajes(2)
                                        dtApoyos.Rows(apoyoAModificar)("P4HRC") = vectorPorcentajes(3)
                                        dtApoyos.Rows(apoyoAModificar)("P4HRHT") = vectorPorcentajes(4)
                                        .SetDataTableApoyosSeleccionados(dtApoyos)
                                        .SetIndexApoyoSeleccionado(apoyoAModificar)
                                        .SetDatosTemporalesApoyoElegido(datosTemporalesApoyoElegidoBuscado)
                                        textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & String.Format("No será modificado {0}", .GetDenominacionApoyoSeleccionado(-1)) & vbNewLine

                                        'se cambia el estado si encuentra un apoyo válido para que ya no busque más
                                        poder = False

                                    Else

                                        ' A rejected previous choice is removed so that the fresh
                                        ' search does not try it again.
                                        dtApoyos.Rows.RemoveAt(apoyoAModificar)

                                    End If

                                End If

                            End If

                            ' Reached when there was no previous choice, the previous choice was
                            ' not found, or it failed CalcularApoyo.
                            If poder Then

                                ' A negative index means no candidate in the sorted table was
                                ' accepted.
                                Dim indice As Int32 = SeleccionarPrimerApoyoValido(apoyo, dtApoyos, Nothing)

                                If indice >= 0 Then

                                    .SetDataTableApoyosSeleccionados(dtApoyos)
                                    .SetIndexApoyoSeleccionado(0)
                                    .SetDatosTemporalesApoyoElegido(datosTemporalesApoyoElegidoBuscado)
                                    ' Records the useful height at the moment of choice.
                                    .SetAlturaUtilInicialApoyoElegido(.GetAlturaUtil())
                                    textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "O.K.   " & .GetDenominacionApoyoSeleccionado(-1) & vbNewLine
                                    ' The ByRef flag is only ever set to True in this method, so
                                    ' callers must initialise it.
                                    hayAlgunApoyoParaElegir = True

                                Else

                                    ' This path closes the reason with " )". Example: earlier " (
                                    ' Por tipo de terreno o Altura" becomes " ( Por tipo de
                                    ' terreno o Altura, Por esfuerzo )".
                                    If String.IsNullOrEmpty(strRazon) Then

                                        strRazon = " ( Por esfuerzo )"

                                    Else

                                        strRazon += ", Por esfuerzo )"

                                    End If

                                    textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & strRazon & vbNewLine
                                    hayError = True

                                End If

                            End If

                        Else

                            ' The " )." closer is added only when a reason clause was opened. With
                            ' no reason, the log ends right after the fixed message.
                            If strRazon.IndexOf("(") <> -1 Then

                                strRazon += " )."

                            End If

                            textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & strRazon & vbNewLine
                            hayError = True

                        End If

                    Else

                        ' Same closing rule for the case where the full filter matched nothing.
                        If strRazon.IndexOf("(") <> -1 Then

                            strRazon += " )."

                        End If

                        textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & strRazon & vbNewLine
                        hayError = True

                    End If

                    ' On any failure, the selections stored on the apoyo are cleared so that no
                    ' stale choice survives.
                    If (hayError) Then

                        .EliminarApoyosSeleccionados()

                    End If

                Else

                    ' The search inputs are unchanged and a support is already selected, so only
                    ' the log line is produced.
                    textoLog = String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & String.Format("No será modificado {0}", .GetDenominacionApoyoSeleccionado(-1)) & vbNewLine

                End If

            End With

            ' Runs on every path, after all candidate rows have been edited and copied into
            ' dtApoyos.
            MSGBDElegirApoyos.ResetearCambiosSBGDEnMemoria()

            ' Every path above sets textoLog to exactly one line ending in a newline.
            Return textoLog

        End Function

#End Region

    End Class
#End Region

End Module
