' Loads a cloned support (`apoyoClonado`) into the grids of the support editing form and derives
' values back from those grids; `Option Compare Text` makes string comparisons in the file
' case-insensitive. `CargarPuntosCable` empties the grids and stops if the cantons are stale.
' Otherwise it fills the conductor combo columns from the lateral cantons and the line's conductor
' list, then adds one row per cable point to the cable, special-point, fanning and coordinate
' grids. `ActualizarNivelesYCrucetasEnDGV` then turns distinct Y coordinates into levels.
' `Guardar` stores the cable points only after the buttons and lists have been stored, and the
' last method derives maximum vertical effort and crossarm height.
Option Compare Text

Imports MapWinGIS
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"


    ''' <summary>
    ''' Returns the form's own list object rather than a copy, so changes made by the caller are
    ''' seen by the form.
    ''' </summary>
    Friend Function GetListadoApoyosModificados() As SortedList(Of Integer, MClases_Genericas.CApoyo)
        Return listadoApoyosModificados
    End Function

#End Region


#Region "Cargar Puntos del cable"

    ''' <summary>
    ''' The order matters: combo items are filled before any row is added, because a DataGridView
    ''' combo cell whose value is not among its column's items raises a data error. Representar and
    ''' VisibilidadDGV run in both branches, including when the cantons are stale and no rows were
    ''' loaded.
    ''' </summary>
    Public Sub CargarPuntosCable()
        VaciarDGVs()

        ' Stale cantons clear both canton fields so that nothing below works from outdated
        ' cantons, and automatic fanning cannot be toggled until the cantons are recalculated.
        If MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
            cantonIzq = Nothing
            cantonDer = Nothing
            LMensajeError.Text = "*** Es necesario recalcular los cantones."
            LMensajeError.Visible = True
            CBAbaniqueoAutomatico.Enabled = False
        Else
            Dim iCell As DataGridViewComboBoxCell
            iCell = Nothing
            ' These casts depend on the designer layout; if these columns are reordered or are no
            ' longer combo columns, CType throws here.
            Dim GCBConductoresIzq As DataGridViewComboBoxColumn = CType(DGVPuntosCable.Columns(1), DataGridViewComboBoxColumn)
            Dim GCBConductoresDer As DataGridViewComboBoxColumn = CType(DGVPuntosCable.Columns(2), DataGridViewComboBoxColumn)
            Dim GCBAntCableEsp As DataGridViewComboBoxColumn = CType(DGVPuntosCableEspeciales.Columns(1), DataGridViewComboBoxColumn)
            Dim GCBPostCableEsp As DataGridViewComboBoxColumn = CType(DGVPuntosCableEspeciales.Columns(2), DataGridViewComboBoxColumn)
            Dim GCBDerivCableEsp As DataGridViewComboBoxColumn = CType(DGVPuntosCableEspeciales.Columns(3), DataGridViewComboBoxColumn)

            LMensajeError.Visible = False
            CBAbaniqueoAutomatico.Checked = apoyoClonado.GetAbaniqueoAutomatico()
            ' Only when no support is selected does the presence of a next support decide whether
            ' automatic fanning can be toggled; otherwise the checkbox keeps its previous Enabled
            ' state.
            If Not apoyoClonado.GetHayApoyoSeleccionado() Then
                CBAbaniqueoAutomatico.Enabled = If(apoyoSig Is Nothing, False, True)
            End If

            If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                DGVPuntosCable.Columns(3).HeaderText = "α " + "( Sex.)"
                DGVPuntosCableEspeciales.Columns(7).HeaderText = "α Ant. (Sex. , Desvio)"
                DGVPuntosCableEspeciales.Columns(8).HeaderText = "α Post. (Sex. , Desvio)"
                DGVPuntosCableEspeciales.Columns(9).HeaderText = "α Der. (Sex. , Desvio)"
            Else
                DGVPuntosCable.Columns(3).HeaderText = "α " + "( Cent. )"
                DGVPuntosCableEspeciales.Columns(7).HeaderText = "α Ant. (Cen. , Desvio)"
                DGVPuntosCableEspeciales.Columns(8).HeaderText = "α Post. (Cen. , Desvio)"
                DGVPuntosCableEspeciales.Columns(9).HeaderText = "α Der. (Cen. , Desvio)"
            End If

            ' Items are cleared before refilling so that repeated loads do not accumulate
            ' duplicate conductor names.
            GCBConductoresIzq.Items.Clear()
            GCBConductoresDer.Items.Clear()

            GCBAntCableEsp.Items.Clear()
            GCBPostCableEsp.Items.Clear()
            GCBDerivCableEsp.Items.Clear()

            ' After this call either canton may be Nothing, which the two checks below handle by
            ' leaving that side's combo list empty.
            MConfiguracionEjecutable.General.ObtenerCantonesLateralesApoyo(posApoyo, cantonIzq, cantonDer)
            'POBLAR GRID con los conductores del canton izquierdo que caen a la izquierda y del canton derecho que caen a la derecha
            If cantonIzq IsNot Nothing Then
                ' The availability array is indexed like the line's conductor list, so position i
                ' maps to conductor i. For example, {True, False, True} offers conductors 0 and 2.
                For i = 0 To (CType(cantonIzq.GetConductoresDisponibles, Boolean()).Count() - 1)
                    If cantonIzq.GetConductoresDisponibles()(i) = True Then
                        GCBConductoresIzq.Items.Add(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(i).GetNombreConReferencia())
                    End If
                Next
            End If

            If cantonDer IsNot Nothing Then
                For i = 0 To (CType(cantonDer.GetConductoresDisponibles, Boolean()).Count() - 1)
                    If cantonDer.GetConductoresDisponibles()(i) = True Then
                        GCBConductoresDer.Items.Add(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(i).GetNombreConReferencia())
                    End If
                Next
            End If

            ' The first support gets no entries at all in the anterior column and the last support
            ' gets none in the posterior column, not even the blank one. The derivation column
            ' always gets a blank entry plus every conductor.
            If posApoyo <> 0 Then
                GCBAntCableEsp.Items.Add("")
            End If

            If posApoyo <> MConfiguracionEjecutable.General.GetListadoApoyos().Count() - 1 Then
                GCBPostCableEsp.Items.Add("")
            End If

            GCBDerivCableEsp.Items.Add("")

            For Each itemConductorEnLinea In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea() ' poblar columnaS A y P
                nombreConductorTmp = itemConductorEnLinea.GetNombreConReferencia 'para optimizar codigo

                If posApoyo <> 0 Then
                    GCBAntCableEsp.Items.Add(nombreConductorTmp)
                End If
                GCBDerivCableEsp.Items.Add(nombreConductorTmp)

                If posApoyo <> MConfiguracionEjecutable.General.GetListadoApoyos.Count() - 1 Then
                    GCBPostCableEsp.Items.Add(nombreConductorTmp)
                End If
            Next


            ' With no cable point vector, no rows are added and levels are not recalculated.
            If apoyoClonado.GetVectorPuntosCable() IsNot Nothing Then
                Dim puntoCable As MClases_Genericas.CPuntoCable = Nothing
                Dim nombreConductorIzq As String = ""
                Dim nombreConductorDer As String = ""
                Dim nombreConductorDeriv As String = ""

                ' Bucle de i=0 a N-1 cables

                For i = 0 To apoyoClonado.GetVectorPuntosCable.Count() - 1
                    puntoCable = apoyoClonado.GetVectorPuntosCable()(i)

                    ' A position of -1 means no conductor on that side and is shown as an empty
                    ' name, which matches the blank combo entries added above.
                    If puntoCable.GetPosConductorAnterior() <> -1 Then
                        nombreConductorIzq = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(puntoCable.GetPosConductorAnterior()).GetNombreConReferencia
                    Else
                        nombreConductorIzq = ""
                    End If
                    If puntoCable.GetPosConductorPosterior() <> -1 Then
                        nombreConductorDer = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(puntoCable.GetPosConductorPosterior()).GetNombreConReferencia
                    Else
                        nombreConductorDer = ""
                    End If

                    ' For an angle support other than the first, half the deviation is subtracted
                    ' before display. For example, a posterior angle of 100 with a deviation of 30
                    ' shows 85. In centesimal mode the subtraction is done in sexagesimal first
                    ' and the result is then converted.
                    Dim anguloPostMostrado As Double
                    If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                        If Not (apoyoClonado.EsDeAngulo AndAlso posApoyo <> 0) Then
                            anguloPostMostrado = puntoCable.GetAnguloPosterior()
                        Else
                            anguloPostMostrado = puntoCable.GetAnguloPosterior() - (apoyoClonado.GetAnguloSexDesvio / 2)
                        End If
                    Else
                        If Not (apoyoClonado.EsDeAngulo AndAlso posApoyo <> 0) Then
                            anguloPostMostrado = MFuncionesGenericas.SexagACent(puntoCable.GetAnguloPosterior())
                        Else
                            anguloPostMostrado = MFuncionesGenericas.SexagACent(puntoCable.GetAnguloPosterior() - (apoyoClonado.GetAnguloSexDesvio / 2))
                        End If
                    End If

                    Dim vanoIzq As Double
                    Dim desnivelIzq As Double
                    ' The left-side slope is shown with its sign inverted and the right side is
                    ' not. Spans are rounded to 2 decimals and slopes to 4, and a missing catenary
                    ' yields 0 for both values.
                    If apoyoClonado.GetCatenariaIZQ(-2) IsNot Nothing Then
                        vanoIzq = Round(apoyoClonado.GetCatenariaIZQ(-2).GetVano(), 2)
                        desnivelIzq = -Round(apoyoClonado.GetCatenariaIZQ(-2).GetDesnivel(), 4)
                    Else
                        vanoIzq = 0
                        desnivelIzq = 0
                    End If
                    Dim vanoDer As Double
                    Dim desnivelDer As Double
                    If apoyoClonado.GetCatenariaDER(-2) IsNot Nothing Then
                        vanoDer = Round(apoyoClonado.GetCatenariaDER(-2).GetVano(), 2)
                        desnivelDer = Round(apoyoClonado.GetCatenariaDER(-2).GetDesnivel(), 4)
                    Else
                        vanoDer = 0
                        desnivelDer = 0
                    End If


                    ' Only the first GetTotalCables points get a row here, while every point gets
                    ' a row in the other grids, so this grid can have fewer rows than the vector
                    ' has points.
                    If i < MConfiguracionEjecutable.General.GetDatosGenerales().GetTotalCables() Then 'Solo para ver los n primeros puntos
                        DGVPuntosCable.Rows.Add(i + 1, nombreConductorIzq, nombreConductorDer, Round(anguloPostMostrado, 2), Round(puntoCable.GetNAnterior(), 4), Round(puntoCable.GetNPosterior(), 4), puntoCable.GetContraPeso().GetPeso())
                    End If

                    ' For an intermediate point, the special-point row is filled with defaults. On
                    ' an angle support, a deviation of 30 gives an anterior angle of 165 and a
                    ' posterior angle of 15; otherwise the anterior angle is 180 sexagesimal or
                    ' 200 centesimal and the posterior angle is 0.
                    If puntoCable.GetCamposApoyoEspecial() Is Nothing Then ' si es un punto intermedio en la tabla
                        Dim anguloAnterior As Double
                        Dim anguloPost As Double
                        If apoyoClonado.EsDeAngulo Then
                            anguloAnterior = 180 - (apoyoClonado.GetAnguloSexDesvio() / 2)
                            anguloPost = apoyoClonado.GetAnguloSexDesvio / 2 'la vision de empotramiento
                            If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                                anguloAnterior = MFuncionesGenericas.SexagACent(anguloAnterior)
                                anguloPost = MFuncionesGenericas.SexagACent(anguloPost)
                            End If
                        Else
                            anguloAnterior = If(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), 180, 200)
                            anguloPost = 0
                        End If


                        ' The derivation name, span, angle and slope are 0 or empty, and the level
                        ' column holds the stored level plus one. The crossarm column gets the
                        ' first option, and both of these columns are overwritten later by
                        ' ActualizarNivelesYCrucetasEnDGV.
                        DGVPuntosCableEspeciales.Rows.Add(i + 1, nombreConductorIzq, nombreConductorDer, "", vanoIzq, vanoDer, 0, Round(anguloAnterior, 2), Round(anguloPost, 2), 0, _
                                                         desnivelIzq, desnivelDer, 0, puntoCable.GetNivel() + 1, MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES(0))


                    Else ' Si es un punto especial
                        ' A special point replaces the conductor names computed above with the
                        ' positions stored in its own fields, including a derivation conductor.
                        Dim CampoApoyoEspecial As MClases_Genericas.CCamposPuntoCableApoyoEspecial = puntoCable.GetCamposApoyoEspecial()


                        If CampoApoyoEspecial.GetPosConductorAnterior() <> -1 Then
                            nombreConductorIzq = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(CampoApoyoEspecial.GetPosConductorAnterior()).GetNombreConReferencia
                        Else
                            nombreConductorIzq = ""
                        End If
                        If CampoApoyoEspecial.GetposConductorPosterior() <> -1 Then
                            nombreConductorDer = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(CampoApoyoEspecial.GetposConductorPosterior()).GetNombreConReferencia
                        Else
                            nombreConductorDer = ""
                        End If
                        If CampoApoyoEspecial.GetPosConductorDerivacion() <> -1 Then
                            nombreConductorDeriv = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(CampoApoyoEspecial.GetPosConductorDerivacion()).GetNombreConReferencia
                        Else
                            nombreConductorDeriv = ""
                        End If

                        Dim anguloAnterior, anguloPost, anguloDer As Double
                        ' The stored angles are always sexagesimal and are converted only for
                        ' display.
                        If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                            anguloAnterior = CampoApoyoEspecial.GetAnguloAnteriorSex()
                        Else
                            anguloAnterior = MFuncionesGenericas.SexagACent(CampoApoyoEspecial.GetAnguloAnteriorSex())
                        End If
                        If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                            anguloPost = CampoApoyoEspecial.GetAnguloPosteriorSex()
                        Else
                            anguloPost = MFuncionesGenericas.SexagACent(CampoApoyoEspecial.GetAnguloPosteriorSex())
                        End If
                        If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                            anguloDer = CampoApoyoEspecial.GetAnguloDerivacionSex()
                        Else
                            anguloDer = MFuncionesGenericas.SexagACent(CampoApoyoEspecial.GetAnguloDerivacionSex())
                        End If

                        ' The level is written as 1 for now and corrected once all coordinate rows
                        ' exist.
                        DGVPuntosCableEspeciales.Rows.Add(i + 1, nombreConductorIzq, nombreConductorDer, nombreConductorDeriv, CampoApoyoEspecial.GetVanoAnterior(), CampoApoyoEspecial.GetVanoPosterior(),
                                                          CampoApoyoEspecial.GetVanoDerivacion(), Round(anguloAnterior, 2), Round(anguloPost, 2), Round(anguloDer, 2), Round(CampoApoyoEspecial.GetDesnivelAnterior(), 4),
                                                          Round(CampoApoyoEspecial.GetDesnivelPosterior(), 4), Round(CampoApoyoEspecial.GetDesnivelDerivacion(), 4),
                                                          1, CampoApoyoEspecial.GetPosCruceta())
                    End If


                    ' The fanning vector is 0-based and is shown 1-based, capped at
                    ' maxPuntoCableApoyoSiguiente. For example, a stored 4 shows as 5, or as 3 if
                    ' the maximum is 3.
                    If apoyoSig IsNot Nothing Then
                        If apoyoClonado.GetVectorAbaniqueo()(i) + 1 > maxPuntoCableApoyoSiguiente Then
                            DGVAbaniqueoAutomatico.Rows.Add(i + 1, maxPuntoCableApoyoSiguiente)
                        Else
                            DGVAbaniqueoAutomatico.Rows.Add(i + 1, apoyoClonado.GetVectorAbaniqueo()(i) + 1)
                        End If
                    End If
                    ' Row i of this grid must match point i of the vector, because the level and
                    ' coordinate updates index both of them by the same i.
                    DGVCoordPuntosCables.Rows.Add(i + 1, puntoCable.GetX(), puntoCable.GetY())
                Next
                ' Levels need the Y value of every point, so they are recomputed only after the
                ' loop.
                ActualizarNivelesYCrucetasEnDGV()
            End If
        End If

        Representar()
        VisibilidadDGV()
    End Sub

    ''' <summary>
    ''' Rewrites X and Y in place and assumes one row per point; an empty grid is left untouched.
    ''' </summary>
    Private Sub ActualizarDGVCoordPuntosCables()
        If DGVCoordPuntosCables.Rows.Count() > 0 Then
            For i = 0 To apoyoClonado.GetVectorPuntosCable().Length - 1
                DGVCoordPuntosCables.Rows(i).Cells(1).Value = apoyoClonado.GetVectorPuntosCable()(i).GetX()
                DGVCoordPuntosCables.Rows(i).Cells(2).Value = apoyoClonado.GetVectorPuntosCable()(i).GetY()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Counts the distinct heights found by the last ActualizarNivelesYCrucetasEnDGV, which is 0
    ''' before it has run.
    ''' </summary>
    Public Function NumeroDeNiveles() As Integer
        Return listaValoresNiveles.Count
    End Function

    ''' <summary>
    ''' Distinct Y values are collected, sorted ascending, and each point's level is the index of
    ''' its Y value in that list. For example, Y values 10, 12, 10 give the list {10, 12}, levels 0,
    ''' 1, 0 on the points, and 1, 2, 1 in column 13. Values count as the same level only when they
    ''' are equal.
    ''' </summary>
    Public Sub ActualizarNivelesYCrucetasEnDGV()
        Dim punto As MClases_Genericas.CPuntoCable
        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
            listaValoresNiveles.Clear()
            For i = 0 To DGVCoordPuntosCables.Rows.Count() - 1
                If listaValoresNiveles.IndexOf(DGVCoordPuntosCables.Rows(i).Cells(2).Value) = -1 Then
                    listaValoresNiveles.Add(DGVCoordPuntosCables.Rows(i).Cells(2).Value)
                End If
            Next
            listaValoresNiveles.Sort()
            For i = 0 To DGVCoordPuntosCables.Rows.Count() - 1
                punto = apoyoClonado.GetVectorPuntosCable()(i)
                punto.SetNivel(listaValoresNiveles.IndexOf(DGVCoordPuntosCables.Rows(i).Cells(2).Value))
                DGVPuntosCableEspeciales.Rows(i).Cells(13).Value = CDbl(listaValoresNiveles.IndexOf(DGVCoordPuntosCables.Rows(i).Cells(2).Value) + 1)
                ' A point shows its own crossarm only when the support's arrangement allows it and
                ' the point is special; every other point shows the first option.
                If apoyoClonado.EsArmadoNingunoAnteriores AndAlso punto.GetCamposApoyoEspecial() IsNot Nothing Then
                    DGVPuntosCableEspeciales.Rows(i).Cells(14).Value = MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES(punto.GetCamposApoyoEspecial.GetPosCruceta())
                Else
                    DGVPuntosCableEspeciales.Rows(i).Cells(14).Value = MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES(0)
                End If
                punto = Nothing
            Next
            ' The crossarm column becomes read-only when the arrangement does not allow editing
            ' crossarms.
            If Not apoyoClonado.EsArmadoNingunoAnteriores Then
                DGVPuntosCableEspeciales.Columns(14).ReadOnly = True
            Else
                DGVPuntosCableEspeciales.Columns(14).ReadOnly = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' If storing the buttons and lists fails, the cable points are not stored and False is
    ''' returned.
    ''' </summary>
    Private Function Guardar() As Boolean
        If GuardarBotonesYListasDesplegables() Then
            GuardarPuntosCable()
            Return True
        Else
            Return False
        End If
    End Function

#End Region


#Region "Armados"


    ''' <summary>
    ''' Circuit options 0 to 2 use the arrangement index directly. Any other option offsets it by
    ''' the phase count minus 3: 3 phases add 0, 6 phases add 6, 9 phases add 10, and any other
    ''' count adds 11. For example, 6 phases with selection 2 gives 8.
    ''' </summary>
    Public Function GetIndexArmado() As Integer
        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2
                Return CBArmado.SelectedIndex
            Case Else
                Select Case MConfiguracionEjecutable.General.GetDatosGenerales().GetNumFases() - 3 ' figura 12.2
                    Case 0
                        Return CBArmado.SelectedIndex
                    Case 3
                        Return CBArmado.SelectedIndex + 6
                    Case 6
                        Return CBArmado.SelectedIndex + 10
                    Case Else
                        Return CBArmado.SelectedIndex + 11
                End Select
        End Select
    End Function

#End Region


    ''' <summary>
    ''' The local variable shadows the field of the same name. Nothing is computed if the support
    ''' has no temporary chosen-support data, and point 0 must exist because both modes read it.
    ''' </summary>
    Public Sub ActualizarAlturaSueloCrucetaYVMaxEnApoyoSeleccionado()
        Dim apoyoClonado As MClases_Genericas.CApoyo = Me.apoyoClonado
        Dim datosTemporalesApoyoElegido As MClases_Genericas.CDatosTemporalesApoyoElegido = apoyoClonado.GetDatosTemporalesApoyoElegido()
        Dim VMax As Double = 0

        If MConfiguracionEjecutable.General.EsModoNL Then
            If datosTemporalesApoyoElegido IsNot Nothing Then

                VMax = 0

                ' The hypothesis keys are taken from point 0, and every point is then looked up
                ' with those same keys.
                For Each posHipotesis As String In apoyoClonado.GetVectorPuntosCable()(0).GetEsfuerzosNL().Keys
                    Dim posZona As Integer = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetPosicionZonaNL(posHipotesis)

                    For Each punto As CPuntoCable In apoyoClonado.GetVectorPuntosCable()
                        For Each esfuerzoNL As MClases_Genericas_NL.CEsfuerzosNL In punto.GetEsfuerzosNL()(posHipotesis)
                            If esfuerzoNL.GetEsfuerzoVertical() > VMax Then
                                VMax = esfuerzoNL.GetEsfuerzoVertical
                            End If
                        Next
                    Next

                Next

                ' VMax starts at 0, so the stored maximum is never negative even if every vertical
                ' effort is.
                datosTemporalesApoyoElegido.SetVMax(VMax)

                ' The crossarm height is the support height plus the suspension insulator length
                ' only when the function index is 0. It uses point 0's anterior conductor, or its
                ' posterior conductor when there is no anterior one. For example, a height of 12
                ' with an insulator of 0.8 gives 12.8.
                If apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorAnterior() <> -1 Then
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apoyoClonado.GetAltura() + If(apoyoClonado.GetIndexFuncion() = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension.GetLongitud(), 0))
                Else
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apoyoClonado.GetAltura() + If(apoyoClonado.GetIndexFuncion() = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension.GetLongitud(), 0))
                End If

            End If
        Else
            ' Outside NL mode, the same maximum is taken over each point's flat list of efforts,
            ' without grouping by hypothesis.
            If datosTemporalesApoyoElegido IsNot Nothing Then

                VMax = 0

                For Each punto As CPuntoCable In apoyoClonado.GetVectorPuntosCable()
                    For Each esfuerzos As MClases_Genericas.CEsfuerzos In punto.GetEsfuerzos()
                        If esfuerzos.GetEsfuerzoVertical() > VMax Then
                            VMax = esfuerzos.GetEsfuerzoVertical
                        End If
                    Next
                Next

                datosTemporalesApoyoElegido.SetVMax(VMax)

                If apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorAnterior() <> -1 Then
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apoyoClonado.GetAltura() + If(apoyoClonado.GetIndexFuncion() = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension.GetLongitud(), 0))
                Else
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apoyoClonado.GetAltura() + If(apoyoClonado.GetIndexFuncion() = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoClonado.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension.GetLongitud(), 0))
                End If

            End If
        End If


        ' This clears only the local variable; the form's field keeps its reference.
        apoyoClonado = Nothing
    End Sub

End Class
