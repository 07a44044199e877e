Option Compare Text

Imports MClases_Genericas

Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ids and points of one drawing in segments, kept while it is built: the profile points of the
    ''' angle supports and the last one, the ids of the plan segments, of the plan entities with their
    ''' original colours, of the support denominations, and per segment the ids of its supports and
    ''' catenaries. VaciarListas empties them before every redraw.
    ''' </summary>
    Private Class ListasDatosTramoTmp
        Friend listaPuntosAngulosYUltimoPerfil As New List(Of CPunto)
        Friend listaIDEntidadesColoresOriginales As New List(Of FGenerarPlanos.EntidadColorOriginal)
        Friend listaIDTramosPlanta As New List(Of Integer)
        Friend listaIDEntidadesPlanta As New List(Of Integer)
        Friend listaIDDenominacionPlanta As New List(Of Integer)
        Friend listaIDApoyosPlanta As New Dictionary(Of Integer, List(Of Integer))
        Friend listaIDCatenariasPlanta As New Dictionary(Of Integer, List(Of Integer))

        Friend Sub VaciarListas()
            listaPuntosAngulosYUltimoPerfil.Clear()
            listaIDEntidadesColoresOriginales.Clear()
            listaIDTramosPlanta.Clear()
            listaIDEntidadesPlanta.Clear()
            listaIDDenominacionPlanta.Clear()
            listaIDApoyosPlanta.Clear()
            listaIDCatenariasPlanta.Clear()
        End Sub
    End Class

End Class

Partial Public Class FGenerarPlanosEnTramos

    ''' <summary>
    ''' Horizontal shift of a profile X in the drawing in segments: one DESP_X_APOYO_ANG_PLANO_GEN
    ''' for each angle point before it, as the poles and the terrain are shifted.
    ''' </summary>
    Private Function CalcularDesplazamientoX(ByVal x As Double) As Double
        Return listasTmp.listaPuntosAngulosYUltimoPerfil.Where(Function(punto) punto.GetX() < x).Count() * DESP_X_APOYO_ANG_PLANO_GEN
    End Function

    Private Sub FGenerarPlanosEnTramos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        EliminarTodo()
        FormFade(Me, "out")
        FControladorMDI.HabilitarBotonesEnOperacionCalculos(True)
    End Sub

    Private Sub BGuardarPlano_Click(sender As System.Object, e As System.EventArgs) Handles BGuardarPlano.Click
        GuardarPlanoComo(PlanoGUI)
    End Sub

    Private Sub BSalir_Click(sender As System.Object, e As System.EventArgs) Handles BSalir.Click
        Me.Close()
    End Sub

    Private Sub BRegenerarModelo_Click(sender As System.Object, e As System.EventArgs) Handles BRegenerarModelo.Click
        ReDibujarTodo()
    End Sub

    ''' <summary>
    ''' Turns every text of the drawing by π and mirrors its alignment, except on the layers of
    ''' denominations, minimum heights, K labels, the data strip and the stringing tables.
    ''' </summary>
    Private Sub InvertirTexto(sender As Object, e As EventArgs) Handles BInvertirTexto.Click
        Dim capasFijas As String() = {"Denominación apoyos__ptw_", "Altura minima__ptw_", "K catenarias__ptw_", "Guitarra__ptw_", "Tablas tendidos__ptw_"}
        Dim alineacionTexto As Integer
        Dim idCapa As Integer = PlanoGUI.GetFirstLayer()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        While (Not idCapa = 0)
            If Not capasFijas.Contains(PlanoGUI.LayerGetName(idCapa)) Then
                Dim idEntidad As Integer = PlanoGUI.LayerGetFirstEntity(idCapa)
                While (Not idEntidad = 0)
                    Select Case PlanoGUI.EntityGetType(idEntidad)
                        Case 5  'Tipo texto
                            PlanoGUI.TextPutAngle(idEntidad, PlanoGUI.TextGetAngle(idEntidad) + Math.PI)
                            PlanoGUI.TextPutAlign(idEntidad, ObtenerAlineacionInversa(PlanoGUI.TextGetAlign(idEntidad)))
                        Case 19 'Tipo mtexto
                            alineacionTexto = PlanoGUI.MTextGetAlign(idEntidad)
                            PlanoGUI.MTextPutAlign(idEntidad, 4)
                            PlanoGUI.MTextPutAngle(idEntidad, PlanoGUI.MTextGetAngle(idEntidad) + Math.PI)
                            PlanoGUI.MTextPutAlign(idEntidad, ObtenerAlineacionInversa(alineacionTexto))
                    End Select
                    idEntidad = PlanoGUI.LayerGetNextEntity(idCapa, idEntidad)
                End While
            End If
            idCapa = PlanoGUI.GetNextLayer(idCapa)
        End While
        PlanoGUI.Update()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles the plan entities recorded with their original colours between those colours and 7,
    ''' leaving catenaries, poles, denominations, the trace and the crossing layers alone.
    ''' </summary>
    Private Sub CambiarColorPlanta(sender As Object, e As EventArgs) Handles BCambiarColorPlanta.Click
        colorOriginalEntidades = Not colorOriginalEntidades
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim nombreCapa As String
        For Each entidadColor As FGenerarPlanos.EntidadColorOriginal In listasTmp.listaIDEntidadesColoresOriginales
            nombreCapa = PlanoGUI.LayerGetName(PlanoGUI.GetLayerByID(PlanoGUI.EntityGetLayerID(entidadColor.id)))
            If (Not (nombreCapa.Equals("Catenarias planta__ptw_") OrElse nombreCapa.Equals("Apoyos__ptw_") OrElse nombreCapa.Equals("Denominación apoyos__ptw_") OrElse nombreCapa.Equals(General.GetNombreCapaTrazado()) OrElse EsCapaCruzamiento(nombreCapa))) Then
                PlanoGUI.EntityPutColor(entidadColor.id, If(colorOriginalEntidades, entidadColor.colorOriginal, 7))
            End If
        Next
        PlanoGUI.Regen()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
