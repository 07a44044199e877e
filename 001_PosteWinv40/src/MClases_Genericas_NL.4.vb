' Picks a catalogue support (pole or tower) for one line support by turning its computed loads and
' geometry into DataTable filter expressions, run against in-memory tables through
' MSGBDElegirApoyos. Candidates from "TABLA SELECCION" are completed row by row from the
' per-family tables "F", "PA" and "PF" plus the family name, then sorted by weight, occupation or
' excavation and handed to CalcularApoyo or SeleccionarPrimerApoyoValido. A snapshot of the inputs
' is kept on the support, so a repeat call with unchanged inputs skips the search.
' ResetearCambiosSBGDEnMemoria runs once on every path before returning. Option Compare Text makes
' the string = tests on catalogue text case-insensitive, including the Select Case on "Tipo de
' altura".
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports MapWinGIS
Imports System.Data
Imports System.Math
Imports ClassTablasMaestras_Documentacion
Imports PosteWin_v4._0.MClases_Genericas
Imports VB = Microsoft.VisualBasic

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral

        ''' <summary>
        ''' Returns one line of text for this support. When none fits, the text lists the failing
        ''' criteria in parentheses. On success it writes the sorted candidate table, the chosen
        ''' index and the input snapshot onto apoyo and sets hayAlgunApoyoParaElegir to True; the
        ''' flag is never reset to False here, so callers must clear it first.
        ''' </summary>
        Public Overrides Function ElegirApoyo(ByRef apoyo As CApoyo, tipoFundacion4P As Integer, tipoOrdenacion As Decimal, ByRef familiasABuscar() As String,
                                      tipoCruceta As String, ByRef hayAlgunApoyoParaElegir As Boolean) As String

            Dim msg As String = ""

            ' sql is reused: first for the full query, then for each one-criterion check that
            ' explains an empty result.
            Dim sql As String = ""
            ' Phase-distance part of the filter, built once and reused in the main query and in
            ' one diagnostic check.
            Dim sqlNOs As String = ""
            Dim sqlF3Vert As String = ""
            Dim bstr As String = ""
            ' Builds the reason list: the first reason opens with " ( ", later ones are added
            ' after ", ", and the closing parenthesis is added only where a message is written.
            Dim paramSelApoyosNL As String = ""
            Dim FilaDT() As DataRow = Nothing
            Dim FilaDTArmados() As DataRow = Nothing
            Dim FilaDTPostes As DataRow() = Nothing
            Dim FilaDTFund As DataRow() = Nothing
            Dim FilaDTComprobacion As DataRow() = Nothing
            Dim dtSeleccion As DataTable = Nothing
            Dim dvSeleccion As DataView = Nothing
            Dim datosTempApoyoElegido As CDatosTemporalesApoyoElegido = Nothing

            Dim vMax As Double = 0
            ' Largest vertical load over all hypotheses, indexes and cable points. Unlike VMax it
            ' is never reset inside the loops.
            Dim esfuerzoVerticalMaximo As Double = 0
            ' Starts at 0, so any positive horizontal sum replaces it on the first comparison.
            Dim f3Horiz As Double
            Dim f3Vert As Double
            Dim posZona As Integer
            Dim SqlIG As String = ""
            Dim fila As DataRow = Nothing
            Dim esfuerzo As CEsfuerzosNL


            'Se calcula el esfuerzo vertical max del apoyo
            For Each hipotesisCirc As String In apoyo.GetVectorPuntosCable()(0).GetEsfuerzosNL().Keys

                posZona = parametrosCalculoNL.GetPosicionZonaNL(hipotesisCirc)

                For indexH As Integer = 0 To apoyo.GetVectorPuntosCable()(0).GetEsfuerzosNL()(hipotesisCirc).count - 1

                    ' VMax is the horizontal sum for one hypothesis index, so it restarts for each
                    ' index.
                    VMax = 0

                    For Each puntoCable As CPuntoCable In apoyo.GetVectorPuntosCable()
                        esfuerzo = puntoCable.GetEsfuerzosNL()(hipotesisCirc)(indexH)

                        If esfuerzo.GetEsfuerzoVertical() > esfuerzoVerticalMaximo Then
                            esfuerzoVerticalMaximo = esfuerzo.GetEsfuerzoVertical()
                        End If

                        ' Adds the absolute transversal and longitudinal loads. Example: points
                        ' with (T=100, L=50) and (T=-80, L=20) give 150 + 100 = 250.
                        VMax += Abs(esfuerzo.GetEsfuerzoTransversal()) + Abs(esfuerzo.GetEsfuerzoLongitudinal())
                    Next

                    ' Scales the sum by the tower safety coefficient of the matching load case in
                    ' the zone of the circuit hypothesis. With coefficient 1.5, 250 becomes 375.
                    VMax *= parametrosCalculoNL.GetCargasSobreEstructurasNL()(posZona)(apoyo.GetVectorPuntosCable()(0).GetEsfuerzosNL()(hipotesisCirc)(indexH).GetPosHipotesis).GetCoeficienteSeguridadTorre

                    ' f3Vert is taken only from the load case that gives the largest horizontal
                    ' value, so both values describe the same case.
                    If VMax > F3Horiz Then
                        F3Horiz = VMax
                        Dim hipotesisTiempoViento As CCargaEstructuraNL = parametrosCalculoNL.GetCargasSobreEstructurasNL()(posZona)(apoyo.GetVectorPuntosCable()(0).GetEsfuerzosNL()(hipotesisCirc)(indexH).GetPosHipotesis)
                        ' Wind pressure on the tower times the wind load factor. It later feeds
                        ' the height-dependent H3 term, and 0 selects the simpler H3 rule.
                        f3Vert = hipotesisTiempoViento.GetCondicionClima.GetPresionVientoTorre * hipotesisTiempoViento.GetFactorCargaFuerzasSegunViento
                        hipotesisTiempoViento = Nothing
                    End If
                Next
            Next

            Dim alturaSueloCruceta As Double

            ' Position -1 means there is no previous conductor, so the insulator comes from the
            ' next conductor. Only function index 0 adds the suspension insulator length. Example:
            ' height 12 and insulator 1.1 give 13.1; any other function keeps 12.
            If apoyo.GetVectorPuntosCable()(0).GetPosConductorAnterior() <> -1 Then
                alturaSueloCruceta = apoyo.GetAltura() + If(apoyo.GetIndexFuncion = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension().GetLongitud(), 0)
            Else
                alturaSueloCruceta = apoyo.GetAltura() + If(apoyo.GetIndexFuncion = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension().GetLongitud(), 0)
            End If

            Dim Dm As Double = apoyo.GetDistanciaMinimaMasa()
            Dim DMasa As Double = apoyo.GetDistanciaAMasa()

            ' Builds the lower bound on catalogue column b from the predominant circuit and armado
            ' index; unlisted combinations only require b>=0.
            Select Case apoyo.GetIndexCircuitoPredominante()
                Case 0
                    Select Case apoyo.GetIndexArmado()
                        Case 0 'BVC2
                            ' Half of the maximum suspension length plus 1.15 times the minimum
                            ' distance to mass. Example: LSuspMaxima 1.0 and Dm 0.5 give (1.0 +
                            ' 0.575) / 2, so b > 0.7875.
                            bstr = "b>" & Str((MConfiguracionEjecutable.General.GetLSuspMaxima + Dm * 1.15) / 2).Replace(",", ".")

                        Case 5 'VC2
                            ' Same sum without halving; with the same numbers b > 1.575.
                            bstr = "b>" & Str(MConfiguracionEjecutable.General.GetLSuspMaxima + Dm * 1.15).Replace(",", ".")
                        Case 1, 3, 4
                            bstr = "b>=0"
                        Case Else
                            bstr = "b>=0"
                    End Select

                Case 1
                    Select Case apoyo.GetIndexArmado()
                        Case 0 'BC1 
                            bstr = "b>" & Str(MConfiguracionEjecutable.General.GetLSuspMaxima + Dm * 1.15).Replace(",", ".")

                        Case 1 'Bc2 
                            bstr = "b>" & Str(MConfiguracionEjecutable.General.GetLSuspMaxima + Dm * 1.15).Replace(",", ".")

                        Case Else
                            bstr = "b>=0"
                    End Select
                Case Else
                    bstr = "b>=0"

            End Select

            ' With separate horizontal and vertical limits, a and b must be non-zero. Twice a must
            ' reach the horizontal maximum, b must reach the vertical one, and D is checked only
            ' when the minimum phase distance is non-zero.
            If apoyo.EsDistanciaEntreFasesHorVer Then
                sqlNOs = "(a<>0  AND 2*a>=" & Str(apoyo.GetDistanciaEntreFasesMaxHor()).Replace(",", ".") & ") AND ( b<>0  AND b>=" & Str(apoyo.GetDistanciaEntreFasesMaxVer()).Replace(",", ".") & ")"

                sqlNOs &= If(apoyo.GetDistMinFases <> 0, " AND D>=" & Str(apoyo.GetDistMinFases()).Replace(",", "."), "")

            Else
                ' Otherwise a single D bound is used, the larger of the maximum and the minimum
                ' phase distance. Example: 1.2 and 1.5 give D>=1.5.
                sqlNOs = "D>=" & Str(MFuncionesGenericas.MaxDouble(apoyo.GetDistanciaEntreFasesMaxima, apoyo.GetDistMinFases)).Replace(",", ".")
            End If
            ' Snapshot of every input that shapes the query. It is compared with the one stored on
            ' the support to decide whether a new search is needed, and it is stored again only
            ' when a support is kept or chosen.
            datosTempApoyoElegido = New CDatosTemporalesApoyoElegido()
            datosTempApoyoElegido.SetArmado(apoyo.GetTextArmado())
            datosTempApoyoElegido.SetD(MFuncionesGenericas.MaxDouble(apoyo.GetDistanciaEntreFasesMaxima, apoyo.GetDistMinFases))
            datosTempApoyoElegido.SetDMaxHor(apoyo.GetDistanciaEntreFasesMaxHor())
            datosTempApoyoElegido.SetDMaxVer(apoyo.GetDistanciaEntreFasesMaxVer())
            datosTempApoyoElegido.SetDm(dm)
            datosTempApoyoElegido.SetDMasa(DMasa)
            datosTempApoyoElegido.SetF3H(f3Horiz)
            datosTempApoyoElegido.SetFamilia(familiasABuscar.Clone())
            datosTempApoyoElegido.Setbstr(bstr.Clone())
            datosTempApoyoElegido.SetNHilosTierra(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra)
            datosTempApoyoElegido.SetOrdenacion(tipoOrdenacion)
            datosTempApoyoElegido.SetTipoCruceta(tipoCruceta)
            datosTempApoyoElegido.SetTipoFundacion4p(tipoFundacion4P)
            datosTempApoyoElegido.SetAlturaSueloCruceta(alturaSueloCruceta)
            datosTempApoyoElegido.SetVMax(esfuerzoVerticalMaximo)


            ' The search runs when nothing is selected yet or any input differs. Otherwise the
            ' code jumps to the "will not be modified" message near the end.
            If apoyo.GetHayApoyoSeleccionado() = False OrElse datosTempApoyoElegido.SonInguales(apoyo.GetDatosTemporalesApoyoElegido()) = False Then
                Dim sqlFamilias As String
                ' With no wind term, H3 only needs the rounded horizontal value over 1.2.
                ' Math.Round rounds halves to even. Example: 1500 gives H3>=1250.
                If f3Vert = 0 Then
                    sqlF3Vert = "H3>=" & Math.Round(f3Horiz / 1.2, 0)
                Else
                    ' Left as an expression that the DataTable evaluates per row using that row's
                    ' H2 and H1. Example: f3Horiz 1200, f3Vert 85 and H2-H1 = 100 give (1200 + 100
                    ' × 0.5 × 1.5) / 1.2 = 1062.5.
                    sqlF3Vert = "H3>=(" & Str(f3Horiz).Replace(",", ".") & " + (" & "H2 - H1)" & " * (" & Str(f3Vert).Replace(",", ".") & "/" & "170" & " )*" & "1.5)/" & "1.2" 'F3
                End If


                ' Produces an OR list of family tests wrapped in one pair of parentheses, such as
                ' ((FAMILIA='A') OR (FAMILIA='B')), so it can be ANDed with the other criteria.
                sqlFamilias = "("
                For familiaIndex As Integer = 0 To familiasABuscar.Count - 1
                    If familiaIndex > 0 Then
                        sqlFamilias &= " OR "
                    End If
                    sqlFamilias &= "(FAMILIA=" & "'" & familiasABuscar(familiaIndex) & "'"

                    ' The crossarm suffix is required only for families listed in
                    ' FAMILIA_ELEGIR_TIPOS_CRUCETAS, when the crossarm type is not
                    ' TIPOS_CRUCETAS(2), on circuit 0, and for armados other than 3 and 4.
                    If (Array.IndexOf(FAMILIA_ELEGIR_TIPOS_CRUCETAS, familiasABuscar(familiaIndex)) >= 0 AndAlso tipoCruceta <> TIPOS_CRUCETAS(2) AndAlso apoyo.GetIndexCircuitoPredominante() = 0 AndAlso apoyo.GetIndexArmado() <> 3 AndAlso apoyo.GetIndexArmado() <> 4) Then
                        sqlFamilias &= " AND " & "Sufijo=" & "'" & "CRUCETAS" & " " & tipoCruceta & "'"
                    End If

                    sqlFamilias &= ")"
                Next
                ' The family list is closed here; an empty familiasABuscar leaves "()" in every
                ' query built from it.
                sqlFamilias &= ")"


                ' Every requirement must hold at once. Dm is compared here with the distance to
                ' mass, and the diagnostic below compares it with the same value.
                sql = "`Tipo Armado`=" & "'" & apoyo.GetTextArmado() &
                    "' AND `V Máxima`>=" & Str(esfuerzoVerticalMaximo).Replace(",", ".") &
                    " AND `Nº hilos de tierra`>=" & datosGenerales.GetNumPredCablesTierra() &
                    " AND " & sqlF3Vert &
                    " AND Dm>=" & Str(DMasa).Replace(",", ".") &
                    " AND `Altura suelo_cruceta`>=" & Str(alturaSueloCruceta).Replace(",", ".") &
                    " AND " & sqlFamilias &
                    " AND " & bstr &
                    " AND " & sqlNOs


                ' Runs the full filter. The result is ordered by family, name and armado name;
                ' that order lasts until the final sort by cost.
                FilaDT = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "Familia ASC,Denominación ASC,Den armado ASC")

                ' With protection-angle checking on and earth wires required, a row stays if its
                ' protection-angle flag is not False or its own earth-wire count meets the
                ' required number.
                If apoyo.GetCumplirAnguloProteccion AndAlso datosGenerales.GetNumPredCablesTierra() > 0 AndAlso FilaDT.Count > 0 Then
                    FilaDT = (From M As DataRow In FilaDT
                              Where M("Angulo_Proteccion_Ejecutar") <> False Or M("Num hilos tierra") >= datosGenerales.GetNumPredCablesTierra()).ToArray()

                    ' This reason is recorded only when this filter removed every remaining row.
                    If FilaDT.Count() = 0 Then
                        paramSelApoyosNL = " ( Por Ángulo de protección"
                    End If

                End If

                ' Each block below tests one criterion alone together with the family filter.
                ' Every check that finds no row adds its reason, so the message names each
                ' criterion that no catalogue row can meet.
                If FilaDT.Count() = 0 Then
                    ' This check covers the b bound, which is tied to crossarm separation.
                    sql = sqlFamilias & " AND " & bstr

                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por separación entre crucetas"
                        Else
                            paramSelApoyosNL &= ", Por separación entre crucetas"
                        End If
                    End If

                    sql = sqlFamilias & " AND " & "`Tipo Armado`=" & "'" & apoyo.GetTextArmado() & "'"

                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por tipo de armado"
                        Else
                            paramSelApoyosNL &= ", Por tipo de armado"
                        End If
                    End If

                    sql = sqlFamilias & " AND " & "`V Máxima`>=" & Str(esfuerzoVerticalMaximo).Replace(",", ".")

                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por Carga Vertical Elevada"
                        Else
                            paramSelApoyosNL &= ", Por Carga Vertical Elevada"
                        End If
                    End If


                    sql = sqlFamilias & " AND " & sqlNOs

                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por Distancia entre fases"
                        Else
                            paramSelApoyosNL &= ", Por Distancia entre fases"
                        End If
                    End If


                    sql = sqlFamilias & " AND " & "`Nº hilos de tierra`>=" & MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra
                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")
                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por Número de hilos de tierra"
                        Else
                            paramSelApoyosNL &= ", Por Número de hilos de tierra"
                        End If
                    End If

                    ' The effort check always uses the simple H3 rule, even when the main query
                    ' used the wind-dependent form.
                    sql = sqlFamilias & " AND " & "H3>=" & Math.Round(f3Horiz / 1.2, 0)
                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por Esfuerzo"
                        Else
                            paramSelApoyosNL &= ", Por Esfuerzo"
                        End If

                    End If


                    sql = sqlFamilias & " AND " & "Dm>=" & Str(DMasa).Replace(",", ".")
                    FilaDTComprobacion = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("TABLA SELECCION", sql, "")

                    If FilaDTComprobacion.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por Distancia a Masa"
                        Else
                            paramSelApoyosNL &= ", Por Distancia a Masa"
                        End If
                    End If

                End If

                ' The candidate loop below completes each row from the family tables and drops
                ' rows it cannot complete.
                If FilaDT.Count() > 0 Then

                    FilaDT = EliminarAlturasSuperiores(FilaDT)

                    Dim valorAlturaSuelo As Double
                    Dim ErrorConsulta As Boolean
                    Dim esV As Boolean
                    Dim altura As Double

                    Dim i As Integer = 0
                    ' i moves forward only when a row is kept, so after a removal the row shifted
                    ' into position i is examined next.
                    Do While i < FilaDT.Count()
                        fila = FilaDT(i)
                        ErrorConsulta = False
                        Select Case fila("Tipo de altura")

                            ' Total-height rows: the pole is looked up by the smallest identifying
                            ' height that places the crossarm at least at alturaSueloCruceta.
                            Case TIPOS_DE_ALTURA(0) 'POR ALTURA TOTAL
                                altura = If(IsDBNull(fila("Extensión")) = False, fila("Extensión"), 0)
                                ' V armados (circuit 0 with armado 3 or 4, or circuit 1 with
                                ' armado 3) add b once. Other armados add 2b, plus 0.6 when the
                                ' suffix equals SUFIJOS_CRUCETA(0). The extension is subtracted in
                                ' both cases.
                                If ((apoyo.GetIndexCircuitoPredominante() = 0 And (apoyo.GetIndexArmado() = 3 Or apoyo.GetIndexArmado() = 4)) Or
                               (apoyo.GetIndexCircuitoPredominante() = 1 And apoyo.GetIndexArmado() = 3)) Then
                                    valorAlturaSuelo = alturaSueloCruceta + fila("b") - altura
                                    esV = True
                                Else
                                    ' Example: 13.1 + 2 × 1.0 - 0.5 + 0.6 = 15.2, so the pole must
                                    ' have an identifying height of at least 15.2.
                                    valorAlturaSuelo = alturaSueloCruceta + 2 * fila("b") - altura + If(fila("Sufijo").ToString() = SUFIJOS_CRUCETA(0), 0.6, 0)
                                    esV = False
                                End If

                                SqlIG = "Denominación=" & "'" & fila("Denominación") & "' AND " &
                                "k=" & apoyo.GetTextKTerreno() & " AND " &
                               "`Altura identificativa`>=" & valorAlturaSuelo

                                ' Per-family pole table "F"+family. Replacing commas turns culture
                                ' decimal commas into points for the filter. Rows come back in
                                ' ascending height, so element 0 is the lowest pole that fits.
                                FilaDTPostes = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & fila("Familia"), SqlIG.Replace(",", "."), "Altura identificativa ASC")
                                If FilaDTPostes.Count() > 0 Then
                                    If esV = True Then
                                        ' Converts the chosen pole height back into the real
                                        ' crossarm height, reversing the sum above. Example: a 16
                                        ' m pole gives 16 + 0.5 - 2 - 0.6 = 13.9.
                                        fila("Altura suelo_cruceta") = FilaDTPostes(0)("Altura identificativa") + altura - fila("b")
                                    Else
                                        fila("Altura suelo_cruceta") = FilaDTPostes(0)("Altura identificativa") + altura - (2 * fila("b")) - If(fila("Sufijo").ToString() = SUFIJOS_CRUCETA(0), 0.6, 0)
                                    End If


                                    fila("Altura Total") = FilaDTPostes(0)("Altura total")
                                Else
                                    ErrorConsulta = True
                                End If

                            ' Shaft-height rows match the crossarm height directly and copy the
                            ' shaft height of the lowest pole that fits.
                            Case TIPOS_DE_ALTURA(1) 'POR ALTURA FUSTE
                                SqlIG = "Denominación=" & "'" & fila("Denominación") & "' AND " &
                                         "k=" & apoyo.GetTextKTerreno() & " AND " &
                                        "`Altura identificativa`>=" & alturaSueloCruceta

                                FilaDTPostes = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & fila("Familia"), SqlIG.Replace(",", "."), "Altura identificativa ASC ")

                                If FilaDTPostes.Count() > 0 Then
                                    fila("Altura suelo_cruceta") = FilaDTPostes(0)("Altura identificativa")
                                    fila("Altura Fuste") = FilaDTPostes(0)("Altura Fuste")
                                Else
                                    ErrorConsulta = True
                                End If

                            ' Any other height type keeps the catalogue crossarm height and
                            ' requires an exact match. Monolithic rows also match soil k. Four-leg
                            ' rows instead match admissible stress, alfa and the foundation type
                            ' chosen by tipoFundacion4P.
                            Case Else
                                If fila("Monol/4Patas") = TIPOS_SUJECION(0) Then
                                    SqlIG = "Denominación=" & "'" & fila("Denominación") & "' AND " &
                                            "k=" & apoyo.GetTextKTerreno() & " AND " &
                                            "`Altura identificativa`=" & fila("Altura suelo_cruceta")
                                    FilaDTPostes = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & fila("Familia"), SqlIG.Replace(",", "."), "")

                                    If FilaDTPostes.Count() = 0 Then ErrorConsulta = True

                                Else
                                    SqlIG = "Denominación=" & "'" & fila("Denominación") & "' AND " &
                                            "`Sigma ADM`=" & apoyo.GetSigmaTerreno() & " AND " &
                                            "Alfa=" & apoyo.GetAlfaTerreno() & " and " &
                                            "`Altura identificativa`=" & fila("Altura suelo_cruceta") & " AND " &
                                            "`Tipo 4p`='" & TIPOS_FUNDACION_4_PATAS(tipoFundacion4P) & "'"
                                    FilaDTPostes = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & fila("Familia"), SqlIG.Replace(",", "."), "")

                                    If FilaDTPostes.Count() = 0 Then
                                        ErrorConsulta = True
                                    Else
                                        esfuerzoVerticalMaximo = 0
                                    End If

                                End If

                        End Select
                        ' A row that found its pole next needs a matching armado and foundation,
                        ' or it is dropped.
                        If ErrorConsulta = False Then

                            SqlIG = "Denominación=" & "'" & fila("Denominación") & "' AND " &
                                    "Armado=" & "'" & fila("Tipo Armado") & "' "
                            ' The armado name is added to the filter only when the row has one, so
                            ' a null matches any armado name.
                            If Not IsDBNull(fila("Den Armado")) Then SqlIG &= " AND " & "`Den Armado`=" & "'" & fila("Den Armado") & "' "


                            FilaDTArmados = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PA" & fila("Familia"), SqlIG, "")

                            If FilaDTArmados.Count() > 0 Then
                                Dim SqlIG2 As String = "Denominación=" & "'" & fila("Denominación") & "' AND "
                                'comparo si las alturas totales de las pantallas son coherentes
                                Select Case fila("Tipo de altura")
                                    Case TIPOS_DE_ALTURA(0)
                                        SqlIG2 &= "`Altura total`=" & Str(fila("Altura total")).Replace(",", ".")
                                    Case TIPOS_DE_ALTURA(1)
                                        SqlIG2 &= "`Altura fuste`=" & Str(fila("Altura fuste")).Replace(",", ".")
                                    Case Else
                                        SqlIG2 &= "`Altura suelo_cruceta`=" & Str(fila("Altura suelo_cruceta")).Replace(",", ".")
                                End Select

                                FilaDTFund = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PF" & fila("Familia"), SqlIG2, "")

                                If FilaDTFund.Count() > 0 Then

                                    ' Weight combines the first matching armado and the first
                                    ' matching foundation.
                                    fila("Peso") = FilaDTArmados(0)("Peso") + FilaDTFund(0)("Peso")

                                    If fila("MONOL/4PATAS") = TIPOS_SUJECION(0) Then
                                        ' Monolithic block: excavation is am² × hm and occupation
                                        ' am². Example: am 1.2 and hm 2 give 2.88 and 1.44.
                                        fila("Excavación") = FilaDTPostes(0)("am") ^ 2 * FilaDTPostes(0)("hm")
                                        fila("Ocupación") = FilaDTPostes(0)("am") ^ 2
                                    Else
                                        Dim b As Double
                                        Dim a As Double
                                        Dim H As Double
                                        Dim hf As Double
                                        Dim Ae As Double


                                        ' A null column leaves its local at 0 and writes 0 into
                                        ' the pole row in place.
                                        If Not IsDBNull(FilaDTPostes(0)("b4p")) Then
                                            b = FilaDTPostes(0)("b4p")
                                        Else
                                            FilaDTPostes(0)("b4p") = 0
                                        End If
                                        If Not IsDBNull(FilaDTPostes(0)("a4p")) Then
                                            a = FilaDTPostes(0)("a4p")
                                        Else
                                            FilaDTPostes(0)("a4p") = 0
                                        End If

                                        If Not IsDBNull(FilaDTPostes(0)("h4p")) Then
                                            hf = FilaDTPostes(0)("h4p")
                                        Else
                                            FilaDTPostes(0)("h4p") = 0
                                        End If

                                        If Not IsDBNull(FilaDTPostes(0)("Hp")) Then
                                            H = FilaDTPostes(0)("Hp")
                                        Else
                                            FilaDTPostes(0)("Hp") = 0
                                        End If

                                        If Not IsDBNull(FilaDTPostes(0)("c4p")) Then
                                            Ae = FilaDTPostes(0)("c4p")
                                        Else
                                            FilaDTPostes(0)("c4p") = 0
                                        End If
                                        ' Types 0 and 1 use, per leg, a square frustum (b² + a² +
                                        ' ab) × hf/3 plus a prism a² × (H - hf), times four legs.
                                        ' Example: a=1, b=0.8, hf=1, H=2 give (2.44/3 + 1) × 4 ≈
                                        ' 7.25.
                                        If ((tipoFundacion4P = 0) Or (tipoFundacion4P = 1)) Then
                                            fila("Excavación") = ((Math.Pow(b, 2) + Math.Pow(a, 2) + Math.Sqrt(Math.Pow(b, 2) * Math.Pow(a, 2))) * (hf / 3) + ((H - hf) * (Math.Pow(a, 2)))) * 4 '16/03/2021
                                        Else
                                            ' Other types use, per leg, a cylinder π a² (H - hf)/4
                                            ' plus a truncated cone π hf (a² + b² + ab)/12, again
                                            ' times four.
                                            fila("Excavación") = (((PI * (H - hf) * Math.Pow(a, 2)) / 4) + ((Math.Pow(a, 2) + Math.Pow(b, 2) + a * b) * PI * hf / 12)) * 4 '16/03/2021
                                        End If
                                        ' Occupation is the square of c4p plus a.
                                        fila("Ocupación") = Math.Pow(Ae + a, 2) '16/03/2021
                                    End If

                                    ' Copies the foundation parameters of the chosen pole onto the
                                    ' candidate row. A null leaves the candidate column unchanged
                                    ' and puts 0 in the pole row.
                                    If Not IsDBNull(FilaDTPostes(0)("k")) Then
                                        fila("k") = FilaDTPostes(0)("k")
                                    Else
                                        FilaDTPostes(0)("k") = 0
                                    End If


                                    If Not IsDBNull(FilaDTPostes(0)("hm")) Then
                                        fila("hFm") = FilaDTPostes(0)("hm")
                                    Else
                                        FilaDTPostes(0)("hm") = 0
                                    End If

                                    If Not IsDBNull(FilaDTPostes(0)("am")) Then
                                        fila("aFm") = CDbl(FilaDTPostes(0)("am"))
                                    Else
                                        FilaDTPostes(0)("am") = 0
                                    End If


                                    If Not IsDBNull(FilaDTPostes(0)("Sigma ADM")) Then
                                        fila("SigmaF4p") = FilaDTPostes(0)("Sigma ADM")
                                    Else
                                        FilaDTPostes(0)("Sigma ADM") = 0
                                    End If


                                    If Not IsDBNull(FilaDTPostes(0)("Alfa")) Then
                                        fila("AlfaF4p") = FilaDTPostes(0)("Alfa")
                                    Else
                                        FilaDTPostes(0)("Alfa") = 0
                                    End If

                                    If Not IsDBNull(FilaDTPostes(0)("Hp")) Then
                                        fila("HF4p") = FilaDTPostes(0)("Hp")
                                    Else
                                        FilaDTPostes(0)("Hp") = 0
                                    End If

                                    If Not IsDBNull(FilaDTPostes(0)("h4p")) Then
                                        fila("hmF4p") = FilaDTPostes(0)("h4p")
                                    Else
                                        FilaDTPostes(0)("h4p") = 0
                                    End If


                                    If Not IsDBNull(FilaDTPostes(0)("a4p")) Then
                                        fila("aF4p") = FilaDTPostes(0)("a4p")
                                    Else
                                        FilaDTPostes(0)("a4p") = 0
                                    End If

                                    If Not IsDBNull(FilaDTPostes(0)("b4p")) Then
                                        fila("bF4p") = FilaDTPostes(0)("b4p")
                                    Else
                                        FilaDTPostes(0)("b4p") = 0
                                    End If

                                    If Not IsDBNull(FilaDTPostes(0)("c4p")) Then
                                        fila("cF4p") = FilaDTPostes(0)("c4p")
                                    Else
                                        FilaDTPostes(0)("c4p") = 0
                                    End If

                                Else
                                    ErrorConsulta = True
                                End If
                            Else
                                ErrorConsulta = True
                            End If

                        End If

                        ' Drops the failed row by shifting later rows left and shrinking the array
                        ' by one.
                        If ErrorConsulta Then
                            For j As Integer = i To FilaDT.Count - 2
                                FilaDT(j) = FilaDT(j + 1)
                            Next
                            ReDim Preserve FilaDT(FilaDT.Count - 2)
                        Else
                            i += 1
                        End If
                    Loop


                    ' Every candidate was dropped while its pole, armado or foundation was being
                    ' looked up.
                    If FilaDT.Count() = 0 Then
                        If String.IsNullOrEmpty(paramSelApoyosNL) Then
                            paramSelApoyosNL = " ( Por tipo de terreno o Altura"
                        Else
                            paramSelApoyosNL &= ", Por tipo de terreno o Altura"
                        End If
                    End If
                    Dim EliminarPositionApoyoSeleccionadoNoPermitido As Boolean = False


                    If FilaDT.Count() > 0 Then

                        ' Copies the kept rows into a new table, so the sort below does not touch
                        ' the source table.
                        dtSeleccion = FilaDT.CopyToDataTable
                        dvSeleccion = dtSeleccion.DefaultView

                        ' Sorts by 0 weight, 1 occupation or any other value excavation, cheapest
                        ' first. Ties go to the higher crossarm. ToTable fixes that order so row
                        ' indices follow it.
                        Select Case tipoOrdenacion 'discriminar ordenacion
                            Case 0
                                dvSeleccion.Sort = "Peso ASC, Altura suelo_cruceta DESC"
                            Case 1
                                dvSeleccion.Sort = "Ocupación ASC, Altura suelo_cruceta DESC"
                            Case Else
                                dvSeleccion.Sort = "Excavación ASC, Altura suelo_cruceta DESC"
                        End Select
                        dtSeleccion = dvSeleccion.ToTable

                        Dim elegirOtroApoyo As Boolean = True

                        ' A support chosen earlier is kept if it is still among the candidates and
                        ' CalcularApoyo accepts it for this support.
                        If apoyo.GetHayApoyoSeleccionado Then
                            Dim indexApSel As Integer = GetPositionApoyoSeleccionado(dtSeleccion, apoyo.GetApoyoSeleccionado)

                            If indexApSel >= 0 Then
                                If CalcularApoyo(dtSeleccion.Rows(indexApSel)("Archivo"), apoyo) Then
                                    dtSeleccion.Rows(indexApSel)("CALCULADO") = True
                                    apoyo.SetDataTableApoyosSeleccionados(dtSeleccion)

                                    apoyo.SetIndexApoyoSeleccionado(indexApSel)

                                    apoyo.SetDatosTemporalesApoyoElegido(datosTempApoyoElegido)

                                    msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & String.Format("No será modificado {0}", apoyo.GetDenominacionApoyoSeleccionado(-1)) & vbNewLine

                                    elegirOtroApoyo = False
                                Else

                                    ' A rejected earlier choice is removed, so the fresh selection
                                    ' below cannot return it.
                                    dtSeleccion.Rows.RemoveAt(indexApSel)

                                End If
                            End If
                        End If

                        If elegirOtroApoyo Then
                            ' A negative result means no candidate passed. After a success the
                            ' index stored is 0, whatever value was returned.
                            If SeleccionarPrimerApoyoValido(apoyo, dtSeleccion, Nothing) >= 0 Then

                                apoyo.SetDataTableApoyosSeleccionados(dtSeleccion)


                                apoyo.SetIndexApoyoSeleccionado(0)

                                apoyo.SetDatosTemporalesApoyoElegido(datosTempApoyoElegido)
                                ' Records the current useful height as the starting value for the
                                ' chosen support.
                                apoyo.SetAlturaUtilInicialApoyoElegido(apoyo.GetAlturaUtil())

                                msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "O.K.   " & apoyo.GetDenominacionApoyoSeleccionado(-1) & vbNewLine

                                hayAlgunApoyoParaElegir = True
                            Else
                                If String.IsNullOrEmpty(paramSelApoyosNL) Then
                                    ' This path closes the parenthesis itself, so no ")." is added
                                    ' afterwards.
                                    paramSelApoyosNL = " ( Por esfuerzo )"
                                Else
                                    paramSelApoyosNL &= ", Por esfuerzo )"
                                End If
                                msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & paramSelApoyosNL & vbNewLine

                                EliminarPositionApoyoSeleccionadoNoPermitido = True
                            End If
                        End If
                    Else
                        ' Closes the reason list only if one was opened; without reasons the
                        ' message ends right after the fixed text.
                        If Not paramSelApoyosNL.IndexOf("(") = -1 Then
                            paramSelApoyosNL &= " )."
                        End If
                        msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & paramSelApoyosNL & vbNewLine

                        EliminarPositionApoyoSeleccionadoNoPermitido = True
                    End If

                    ' Whenever no support could be chosen, the candidates and selection stored on
                    ' the support are cleared.
                    If EliminarPositionApoyoSeleccionadoNoPermitido Then
                        apoyo.EliminarApoyosSeleccionados()
                    End If
                Else

                    If Not paramSelApoyosNL.IndexOf("(") = -1 Then
                        paramSelApoyosNL &= " )."
                    End If

                    msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & "No encuentro apoyo. Consultar con Evravel S.L." & paramSelApoyosNL & vbNewLine
                    ' No row passed the main query, so the earlier selection is cleared as well.
                    apoyo.EliminarApoyosSeleccionados()
                End If
            Else
                msg &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion()) & String.Format("No será modificado {0}", apoyo.GetDenominacionApoyoSeleccionado(-1)) & vbNewLine

            End If

            ' Called on every path, including the skipped search, right before returning.
            MSGBDElegirApoyos.ResetearCambiosSBGDEnMemoria()

            ' One line per call, ending in vbNewLine, so callers can concatenate the results for
            ' several supports.
            Return msg
        End Function

    End Class

End Module
