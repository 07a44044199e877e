' Builds the head geometry of a support for the profile view, in five shapes that share one
' pattern. Each method takes the first point of the support's entity as base, lifts it by a
' conductor's suspension insulator length when the function index is 0, and derives vertices in
' the X–Z plane with Y = 0 from the support dimensions A, B, C, G and H, with arms sloped 15°.
' Every polyline gets the entity colour and width 0.4 and is stored through
' InsertarPolilineaCabezaApoyo. DibujarEntidad draws it only when representar is True. An
' earth-wire post is added only when at least one earth cable is predicted.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Printing
Imports MapWinGIS

Imports PosteWin_v4._0.MSQL
Imports PosteWin_v4._0.MConstantes
Imports PosteWin_v4._0.MLog
Imports PosteWin_v4._0.MConfiguracionEjecutable

Partial Friend Module MPerfil
    Partial Friend Class CPerfil
        ''' <summary>
        ''' Builds the simplest head: one sloped bar through the suspension point, split into two
        ''' polylines that meet at verticePunto1, plus an optional earth post H above it. With
        ''' representar False the polylines are still stored on the support; only the drawing is
        ''' skipped.
        ''' </summary>
        Private Sub CrearYDibujarCabezaMontaje0(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            Dim polilineaEntrada As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            Dim polilineaSalida As MClases_Genericas.CPolilinea = Nothing
            Dim verticeApoyo As New MClases_Genericas.CPunto()
            Dim verticePunto1 As New MClases_Genericas.CPunto()
            Dim verticePunto2 As New MClases_Genericas.CPunto()
            Dim verticePunto3 As New MClases_Genericas.CPunto()
            Dim verticeHerreria As New MClases_Genericas.CPunto()
            'Si existe catenaria, recalcula verticePunto1 y verticePunto2 en función del catenaria
            verticeApoyo = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            ' Function index 0 hangs the head above the base by the insulator length. Any other
            ' index puts verticePunto1 on the base itself, so the first segment of the entry
            ' polyline then has zero length.
            If apoyo.GetIndexFuncion() = 0 Then
                ' The insulator comes from the first cable point. Its previous-conductor position
                ' is used when GetCatenariaIZQ(-2) returns an object, otherwise its next-conductor
                ' position. That position indexes the general list of conductors in the line.
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    verticePunto1 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    verticePunto1 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                verticePunto1 = verticeApoyo.Clonar()
            End If
            ' Right arm end: reach A toward +X and a rise of A·sin 15°. With A = 2 and
            ' verticePunto1 at Z = 10 this gives (X+2, 0, 10.518). verticePunto3 mirrors it at
            ' (X−2, 0, 9.482), so the bar passes straight through verticePunto1.
            verticePunto2 = New MClases_Genericas.CPunto(verticePunto1.GetX() + apoyo.getA(), 0, verticePunto1.GetZ() + apoyo.getA() * Sin(15 * PI / 180))
            verticePunto3 = New MClases_Genericas.CPunto(verticePunto1.GetX() - apoyo.getA(), 0, verticePunto1.GetZ() - apoyo.getA() * Sin(15 * PI / 180))
            ' verticeHerreria is assigned only here and used only under the same test further
            ' down. Both tests must stay identical, or a default-constructed point would be
            ' inserted into the polyline.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                verticeHerreria = New MClases_Genericas.CPunto(verticePunto1.GetX(), 0, verticePunto1.GetZ() + apoyo.getH())
            End If
            'Creación de la polilínea de entrada
            polilineaEntrada.InsertarPunto(verticeApoyo)
            ' The entry polyline runs base → suspension point → right arm end, so the insulator
            ' drop and the right half of the bar form one entity.
            polilineaEntrada.InsertarPunto(verticePunto1)
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If
            'Creación de la polilínea de salida
            polilineaSalida = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' The exit polyline runs left arm end → suspension point → optional earth peak,
            ' completing the bar and the post.
            polilineaSalida.InsertarPunto(verticePunto3)
            polilineaSalida.InsertarPunto(verticePunto1)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then polilineaSalida.InsertarPunto(verticeHerreria)
            polilineaSalida.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaSalida.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaSalida)
            If representar Then
                DibujarEntidad(polilineaSalida, False)
            End If
        End Sub

        ''' <summary>
        ''' The bar is centred on the base point itself, lifted when the function index is 0, with a
        ''' V brace 1.5 below it. Three polylines are produced: the bar, the brace and an optional
        ''' earth post.
        ''' </summary>
        Private Sub CrearYDibujarCabezaBovedaHorizontal(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            Dim polilineaEntrada As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            Dim polilineaSalida As MClases_Genericas.CPolilinea = Nothing
            Dim verticeMinimo As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            Dim verticeApoyo As New MClases_Genericas.CPunto()
            Dim verticePunto1 As New MClases_Genericas.CPunto()
            Dim verticePunto2 As New MClases_Genericas.CPunto()
            Dim verticePunto3 As New MClases_Genericas.CPunto()
            Dim verticePunto4 As New MClases_Genericas.CPunto()
            Dim verticePunto5 As New MClases_Genericas.CPunto()
            Dim verticePunto6 As New MClases_Genericas.CPunto()
            verticeApoyo = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            If apoyo.GetIndexFuncion() = 0 Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    ' The insulator length is added directly to verticeApoyo's Z, so the bar,
                    ' brace and post are all measured from the lifted height. With any other
                    ' function index no lift happens.
                    verticeApoyo.SetZ(verticeApoyo.GetZ + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    verticeApoyo.SetZ(verticeApoyo.GetZ + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            End If
            ' Half-arm points sit at reach A/2 with half the 15° rise. With A = 2 and Z = 10,
            ' verticePunto1 = (X+1, 0, 10.259) and verticePunto2 = (X+2, 0, 10.518). verticePunto3
            ' and verticePunto4 mirror them at 9.741 and 9.482.
            verticePunto1 = New MClases_Genericas.CPunto(verticeApoyo.GetX() + apoyo.getA() / 2, 0, verticeApoyo.GetZ() + apoyo.getA() * Sin(15 * PI / 180) / 2)
            verticePunto2 = New MClases_Genericas.CPunto(verticeApoyo.GetX() + apoyo.getA(), 0, verticeApoyo.GetZ() + apoyo.getA() * Sin(15 * PI / 180))
            verticePunto3 = New MClases_Genericas.CPunto(verticeApoyo.GetX() - apoyo.getA() / 2, 0, verticeApoyo.GetZ() - apoyo.getA() * Sin(15 * PI / 180) / 2)
            verticePunto4 = New MClases_Genericas.CPunto(verticeApoyo.GetX() - apoyo.getA(), 0, verticeApoyo.GetZ() - apoyo.getA() * Sin(15 * PI / 180))
            ' The brace apex is a fixed 1.5 below the lifted centre, independent of A.
            verticePunto5 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() - 1.5)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                verticePunto6 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + apoyo.getH())
            End If

            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' The bar is drawn left to right through the centre: verticePunto4, verticePunto3,
            ' centre, verticePunto1, verticePunto2.
            polilineaEntrada.InsertarPunto(verticePunto4)
            polilineaEntrada.InsertarPunto(verticePunto3)
            polilineaEntrada.InsertarPunto(verticeApoyo)
            polilineaEntrada.InsertarPunto(verticePunto1)
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            polilineaSalida = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' The brace is a V from the left half-arm point down to the apex and back up to the
            ' right half-arm point.
            polilineaSalida.InsertarPunto(verticePunto3)
            polilineaSalida.InsertarPunto(verticePunto5)
            polilineaSalida.InsertarPunto(verticePunto1)

            polilineaSalida.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaSalida.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaSalida)
            If representar Then
                DibujarEntidad(polilineaSalida, False)
            End If

            ' Same earth-cable test as the assignment of verticePunto6; the post rises H from the
            ' lifted centre.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilineaSalida = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
                polilineaSalida.InsertarPunto(verticeApoyo)
                polilineaSalida.InsertarPunto(verticePunto6)

                polilineaSalida.SetColor(apoyo.GetEntidadApoyo().GetColor)
                polilineaSalida.SetGrosorLinea(0.4)
                apoyo.InsertarPolilineaCabezaApoyo(polilineaSalida)
                If representar Then
                    DibujarEntidad(polilineaSalida, False)
                End If
            End If
        End Sub

        ''' <summary>
        ''' The bar hangs from a point raised B above the base, and its ends drop back by B on top
        ''' of the 15° slope. Two braces run from the half-arm points to an apex 1.5 below the
        ''' raised point, which is linked down to the base.
        ''' </summary>
        Private Sub CrearYDibujarCabezaBovedaTriangulo(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            Dim polilineaEntrada As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            Dim polilineaSalida As MClases_Genericas.CPolilinea = Nothing
            Dim verticeMinimo As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            Dim verticeApoyo As New MClases_Genericas.CPunto()
            Dim vertice2BAjustado As New MClases_Genericas.CPunto()
            Dim verticePunto2 As New MClases_Genericas.CPunto()
            Dim verticePunto3 As New MClases_Genericas.CPunto()
            Dim verticePunto4 As New MClases_Genericas.CPunto()
            Dim verticePunto5 As New MClases_Genericas.CPunto()
            Dim verticePunto6 As New MClases_Genericas.CPunto()
            Dim verticePunto7 As New MClases_Genericas.CPunto()
            verticeApoyo = apoyo.getEntidadApoyo.GetListaPuntos.Item(1).Clonar
            ' vertice2BAjustado starts at the base and gets B added, plus the insulator length
            ' when the function index is 0. verticeApoyo stays at the base and is used only for
            ' the mast link.
            vertice2BAjustado = apoyo.getEntidadApoyo.GetListaPuntos.Item(1).Clonar
            If apoyo.GetIndexFuncion() = 0 Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    vertice2BAjustado.SetZ(vertice2BAjustado.GetZ + apoyo.getB() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    vertice2BAjustado.SetZ(vertice2BAjustado.GetZ + apoyo.getB() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                vertice2BAjustado.SetZ(vertice2BAjustado.GetZ + apoyo.getB())
            End If
            ' Each arm point subtracts a share of B proportional to its reach. With base Z = 10, B
            ' = 2, A = 2 and no insulator, vertice2BAjustado is at 12, verticePunto2 at (X+1,
            ' 11.259), verticePunto3 at (X+2, 10.518), verticePunto4 at (X−1, 10.741) and
            ' verticePunto5 at (X−2, 9.482).
            verticePunto2 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX() + apoyo.getA() / 2, 0, vertice2BAjustado.GetZ + apoyo.getA() * Sin(15 * PI / 180) / 2 - apoyo.getB() / 2)
            verticePunto3 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX() + apoyo.getA(), 0, vertice2BAjustado.GetZ() + apoyo.getA() * Sin(15 * PI / 180) - apoyo.getB())
            verticePunto4 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX() - apoyo.getA() / 2, 0, vertice2BAjustado.GetZ() - apoyo.getA() * Sin(15 * PI / 180) / 2 - apoyo.getB() / 2)
            verticePunto5 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX - apoyo.getA, 0, vertice2BAjustado.GetZ - apoyo.getA * Sin(15 * PI / 180) - apoyo.getB)
            ' In that example the apex is at 12 − 1.5 = 10.5, just above the base. It falls below
            ' the base whenever B plus the insulator length is under 1.5.
            verticePunto6 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX(), 0, vertice2BAjustado.GetZ() - 1.5)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                verticePunto7 = New MClases_Genericas.CPunto(vertice2BAjustado.GetX(), 0, vertice2BAjustado.GetZ() + apoyo.getH())
            End If
            ' The first polyline is the mast segment from the base up to the brace apex.
            polilineaEntrada.InsertarPunto(verticeApoyo)
            polilineaEntrada.InsertarPunto(verticePunto6)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' The bar runs from the lower left end through the raised centre to the right end.
            polilineaEntrada.InsertarPunto(verticePunto5)
            polilineaEntrada.InsertarPunto(verticePunto4)
            polilineaEntrada.InsertarPunto(vertice2BAjustado)
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.InsertarPunto(verticePunto3)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)

            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If
            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' One polyline covers both braces and the mast link. It runs from the left half-arm
            ' down to the apex, down to the base and back to the apex, then up to the right
            ' half-arm.
            polilineaEntrada.InsertarPunto(verticePunto4)
            polilineaEntrada.InsertarPunto(verticePunto6)
            polilineaEntrada.InsertarPunto(verticeApoyo)
            polilineaEntrada.InsertarPunto(verticePunto6)
            polilineaEntrada.InsertarPunto(verticePunto2)

            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)

            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If
            ' The earth post rises H from the raised centre, under the same test that assigned
            ' verticePunto7.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
                polilineaEntrada.InsertarPunto(vertice2BAjustado)
                polilineaEntrada.InsertarPunto(verticePunto7)
                polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
                polilineaEntrada.SetGrosorLinea(0.4)
                apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
                If representar Then
                    DibujarEntidad(polilineaEntrada, False)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Like the simplest head, but with a vertical post of height B above the suspension point.
        ''' The earth peak, when present, sits H above the top of that post rather than above the
        ''' bar.
        ''' </summary>
        Private Sub CrearYDibujarCabezaMontaje1(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            Dim polilineaEntrada As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            Dim polilineaSalida As MClases_Genericas.CPolilinea = Nothing
            Dim verticeMinimo As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            Dim verticeApoyo As New MClases_Genericas.CPunto()
            Dim verticePunto1 As New MClases_Genericas.CPunto()
            Dim verticePunto2 As New MClases_Genericas.CPunto()
            Dim verticePunto3 As New MClases_Genericas.CPunto()
            Dim verticePunto4 As New MClases_Genericas.CPunto()
            Dim verticeAjustes As New MClases_Genericas.CPunto()
            verticeApoyo = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            If apoyo.GetIndexFuncion() = 0 Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    verticePunto1 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    verticePunto1 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                verticePunto1 = verticeApoyo.Clonar()
            End If
            verticePunto2 = New MClases_Genericas.CPunto(verticePunto1.GetX() + apoyo.getA(), 0, verticePunto1.GetZ() + apoyo.getA() * Sin(15 * PI / 180))
            verticePunto3 = New MClases_Genericas.CPunto(verticePunto1.GetX() - apoyo.getA(), 0, verticePunto1.GetZ() - apoyo.getA() * Sin(15 * PI / 180))
            ' With verticePunto1 at Z = 10, B = 3 and H = 1.5, verticePunto4 is at 13 and the
            ' earth peak at 14.5.
            verticePunto4 = New MClases_Genericas.CPunto(verticePunto1.GetX(), 0, verticePunto1.GetZ + apoyo.getB())
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                verticeAjustes = New MClases_Genericas.CPunto(verticePunto1.GetX(), 0, verticePunto4.GetZ() + apoyo.getH())
            End If

            polilineaEntrada.InsertarPunto(verticeApoyo)
            polilineaEntrada.InsertarPunto(verticePunto1)
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            polilineaSalida = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' The exit polyline runs left end → centre → post top → optional peak, so the post and
            ' the earth peak share one entity.
            polilineaSalida.InsertarPunto(verticePunto3)
            polilineaSalida.InsertarPunto(verticePunto1)
            polilineaSalida.InsertarPunto(verticePunto4)
            ' This needs the same test as the assignment of verticeAjustes above, or a default
            ' point would be appended.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then polilineaSalida.InsertarPunto(verticeAjustes)
            polilineaSalida.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaSalida.SetGrosorLinea(0.4)

            apoyo.InsertarPolilineaCabezaApoyo(polilineaSalida)
            If representar Then
                DibujarEntidad(polilineaSalida, False)
            End If
        End Sub

        ''' <summary>
        ''' Builds a one-sided head of three stacked arms: reach C at the suspension point, G at B
        ''' above it and A at 2B above it. Each arm has the 15° slope, on the side chosen by the
        ''' support's direction index. The earth peak sits H above the top level.
        ''' </summary>
        Private Sub CrearYDibujarCabezaBandera(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            Dim polilineaEntrada As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            Dim polilineaSalida As MClases_Genericas.CPolilinea = Nothing
            Dim verticeMinimo As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            Dim verticeApoyo As New MClases_Genericas.CPunto()
            Dim verticePunto2 As New MClases_Genericas.CPunto()
            Dim verticePunto3 As New MClases_Genericas.CPunto()
            Dim verticePunto4 As New MClases_Genericas.CPunto()
            Dim verticePunto5 As New MClases_Genericas.CPunto()
            Dim verticePunto6 As New MClases_Genericas.CPunto()
            Dim verticePunto7 As New MClases_Genericas.CPunto()
            Dim verticeAjustes As New MClases_Genericas.CPunto()
            Dim IndexSentido As Integer
            ' Direction index 0 maps to −1 and any other value to +1. Every arm subtracts
            ' IndexSentido times its reach, so index 0 puts the arms toward +X rising, and other
            ' values put them toward −X falling.
            If apoyo.GetIndexSentido() = 0 Then
                IndexSentido = -1
            Else
                IndexSentido = 1
            End If
            verticeApoyo = apoyo.GetEntidadApoyo().GetListaPuntos().Item(1).Clonar
            If apoyo.GetIndexFuncion() = 0 Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    verticePunto2 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    verticePunto2 = New MClases_Genericas.CPunto(verticeApoyo.GetX(), 0, verticeApoyo.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.getVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                verticePunto2 = verticeApoyo.Clonar()
            End If
            ' With verticePunto2 at (X, 10), C = 1.5 and direction index 0, verticePunto3 =
            ' (X+1.5, 0, 10.388). With any other index it is (X−1.5, 0, 9.612).
            verticePunto3 = New MClases_Genericas.CPunto(verticePunto2.GetX() - IndexSentido * apoyo.getC(), 0, verticePunto2.GetZ() - IndexSentido * apoyo.getC() * Sin(15 * PI / 180))
            ' verticePunto4 and verticePunto6 each step up B along the mast, so with B = 2 the
            ' three arm roots sit at 10, 12 and 14.
            verticePunto4 = New MClases_Genericas.CPunto(verticePunto2.GetX(), 0, verticePunto2.getZ + apoyo.getB())
            verticePunto5 = New MClases_Genericas.CPunto(verticePunto4.GetX() - IndexSentido * apoyo.getG(), 0, verticePunto4.getZ - IndexSentido * apoyo.getG() * Sin(15 * PI / 180))
            verticePunto6 = New MClases_Genericas.CPunto(verticePunto4.GetX(), 0, verticePunto4.getZ + apoyo.getB())
            verticePunto7 = New MClases_Genericas.CPunto(verticePunto6.GetX() - IndexSentido * apoyo.getA(), 0, verticePunto6.getZ - IndexSentido * apoyo.getA * Sin(15 * PI / 180))
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                verticeAjustes = New MClases_Genericas.CPunto(verticePunto6.GetX(), 0, verticePunto6.getZ() + apoyo.getH())
            End If
            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' Base to suspension point to lower arm end, as in the simplest head.
            polilineaEntrada.InsertarPunto(verticeApoyo)
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.InsertarPunto(verticePunto3)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' Mast section up B from the suspension point, then the middle arm of reach G.
            polilineaEntrada.InsertarPunto(verticePunto2)
            polilineaEntrada.InsertarPunto(verticePunto4)
            polilineaEntrada.InsertarPunto(verticePunto5)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
            ' Top mast section, then the top arm of reach A.
            polilineaEntrada.InsertarPunto(verticePunto4)
            polilineaEntrada.InsertarPunto(verticePunto6)
            polilineaEntrada.InsertarPunto(verticePunto7)
            polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
            polilineaEntrada.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
            If representar Then
                DibujarEntidad(polilineaEntrada, False)
            End If

            ' Same test that assigned verticeAjustes; the post rises from the top arm root up H.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilineaEntrada = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")
                polilineaEntrada.InsertarPunto(verticePunto6)
                polilineaEntrada.InsertarPunto(verticeAjustes)
                polilineaEntrada.SetColor(apoyo.GetEntidadApoyo().GetColor)
                polilineaEntrada.SetGrosorLinea(0.4)
                apoyo.InsertarPolilineaCabezaApoyo(polilineaEntrada)
                If representar Then
                    DibujarEntidad(polilineaEntrada, False)
                End If
            End If
        End Sub

    End Class
End Module
