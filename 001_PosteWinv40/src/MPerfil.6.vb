' Builds the head of a support in the profile as polylines in the XZ plane, for a double circuit,
' a "danubio" head, a one-level portal and a two-level portal. Each routine starts from the point
' at index 1 of the support entity's point list (the top of the insulator chain) and places a
' middle point above it, or on it, depending on the support's function index. It then lays out arm
' ends along a line of fixed slope, using the support dimensions (GetA, GetB, GetC, GetG, GetH).
' It joins those points into polylines, stores each one on the support and draws it only when
' representar is True. The earth-wire mast point is added only when
' MConfiguracionEjecutable.General reports at least one earth cable. Option Compare Text makes
' string comparisons in this file case-insensitive, though none are made here.
Option Compare Text

Imports PosteWin_v4._0.MPerfil.CPerfil
Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPerfil

    Partial Class CPerfil

        ''' <summary>
        ''' Metodo que genera la cabeza del apoyo para un doble circuito vertical
        ''' </summary>
        Private Sub CrearYDibujarCabezaDobleCircuito(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            'declaración de variables
            Dim polilinea As CPolilinea = New CPolilinea("[LWPOLYLINE]")
            'punto superior de cadena
            Dim puntoSuperiorCadenaV As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar
            ' The value these points are declared with is replaced later: the lowest middle point
            ' comes from the function-index branch, and every arm point is computed from it.
            Dim puntoMedioCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta1NC As New MClases_Genericas.CPunto
            Dim puntoDerCruceta1NC As New MClases_Genericas.CPunto
            Dim puntoMedioCruceta2NC As New MClases_Genericas.CPunto
            Dim puntoIzqCruceta2NC As New MClases_Genericas.CPunto
            Dim puntoDerCruceta2NC As New MClases_Genericas.CPunto
            Dim puntoMedioCruceta3NC As New MClases_Genericas.CPunto
            Dim puntoIzqCruceta3NC As New MClases_Genericas.CPunto
            Dim puntoDerCruceta3NC As MClases_Genericas.CPunto
            Dim puntoSuperiorCrucetaCeldas As MClases_Genericas.CPunto

            puntoDerCruceta3NC = New CPunto
            puntoSuperiorCrucetaCeldas = New CPunto

            'inicializacion de variables
            puntoSuperiorCadenaV = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar

            'obtencion de la cota del punto superior de la cadena
            If apoyo.GetIndexFuncion = 0 Then
                ' With function index 0, the middle point is lifted above the chain top by the
                ' length of the suspension insulator of the conductor at position 0. The Anterior
                ' position is used when GetCatenariaIZQ(-2) returns a catenary, otherwise the
                ' Posterior one. For example, a chain top at Z 20 and an insulator 1.5 long give a
                ' middle point at Z 21.5, with the same X and Y forced to 0.
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                ' For any other function index there is no insulator offset, so the middle point
                ' equals the chain top and the first polyline starts with two coincident vertices.
                puntoMedioCruceta1NC = puntoSuperiorCadenaV.Clonar
            End If

            'calculo de los puntos que definen las crucetas
            puntoIzqCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX + apoyo.GetC, 0, _
                                               puntoMedioCruceta1NC.GetZ + apoyo.GetC * Math.Sin(0.2617993877991494))
            ' Every arm end is offset horizontally by a dimension d and vertically by d times the
            ' same sine term. Izq ends therefore rise to one side and Der ends drop to the other,
            ' all on one straight line through the middle point. For example, with GetC = 2 and
            ' the middle at X 10, the Izq end is at X 12 and the Der end at X 8, with Z moved up
            ' and down by 2 times the sine term.
            puntoDerCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX - apoyo.GetC, 0, _
                                               puntoMedioCruceta1NC.GetZ - apoyo.GetC * Math.Sin(0.2617993877991494))
            ' Levels are stacked by GetB. With GetB = 3, the three middle points sit at Z, Z + 3
            ' and Z + 6 above the lowest one, and X stays the same, so the post is vertical.
            puntoMedioCruceta2NC = New CPunto(puntoMedioCruceta1NC.GetX, 0, _
                                              puntoMedioCruceta1NC.GetZ + apoyo.GetB)
            ' The half-length differs per level: GetC for the lowest arm, GetG for the second and
            ' GetA for the top. Changing one dimension moves only that level's ends.
            puntoIzqCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX + apoyo.GetG, 0, _
                                              puntoMedioCruceta2NC.GetZ + apoyo.GetG * Math.Sin(0.2617993877991494))
            puntoDerCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX - apoyo.GetG, 0, _
                                               puntoMedioCruceta2NC.GetZ - apoyo.GetG * Math.Sin(0.2617993877991494))
            puntoMedioCruceta3NC = New CPunto(puntoMedioCruceta2NC.GetX, 0, _
                                              puntoMedioCruceta2NC.GetZ + apoyo.GetB)
            puntoIzqCruceta3NC = New CPunto(puntoMedioCruceta3NC.GetX + apoyo.GetA, 0, _
                                              puntoMedioCruceta3NC.GetZ + apoyo.GetA * Math.Sin(0.2617993877991494))
            puntoDerCruceta3NC = New CPunto(puntoMedioCruceta3NC.GetX - apoyo.GetA, 0, _
                                               puntoMedioCruceta3NC.GetZ - apoyo.GetA * Math.Sin(0.2617993877991494))
            ' The tip of the earth-wire mast lies GetH above the top middle point. It is always
            ' computed here, but it is inserted only when earth cables are configured.
            puntoSuperiorCrucetaCeldas = New CPunto(puntoMedioCruceta3NC.GetX, 0, _
                                                    puntoMedioCruceta3NC.GetZ + apoyo.GetH)

            'creacion de las crucetas
            'cruceta 1 de conductores
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The first polyline runs from the chain top up to the lowest middle point, which
            ' draws the insulator, and then out to the lowest Izq end.
            polilinea.InsertarPunto(puntoSuperiorCadenaV)
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoIzqCruceta1NC)

            ' The colour is taken from the support entity so the head matches the support body.
            ' The 0.4 width is applied to every arm polyline in this file.
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            ' The polyline is stored on the support before, and independently of, the representar
            ' test. A call with representar = False still fills the head geometry and only skips
            ' the drawing.
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            ' A new CPolilinea is created before each group of points, so the points of separate
            ' arms never share one polyline.
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' This polyline zigzags from the lowest Der end back to the lowest middle, up the post
            ' to the second middle, and out to the second level's Der end. Arms therefore
            ' alternate sides from level to level, and the post is split across consecutive
            ' polylines.
            polilinea.InsertarPunto(puntoDerCruceta1NC)
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            polilinea.InsertarPunto(puntoDerCruceta2NC)

            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'cruceta 2 de conductores
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' Same pattern one level higher: from the second level's Izq end to its middle, up to
            ' the third middle, and out to the third level's Izq end.
            polilinea.InsertarPunto(puntoIzqCruceta2NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            polilinea.InsertarPunto(puntoMedioCruceta3NC)
            polilinea.InsertarPunto(puntoIzqCruceta3NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'cruceta 3 de conductores y tierra
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The last polyline starts at the top level's Der end and reaches the top middle
            ' point.
            polilinea.InsertarPunto(puntoDerCruceta3NC)
            polilinea.InsertarPunto(puntoMedioCruceta3NC)
            ' The mast segment is appended only when GetNumPredCablesTierra is positive. With
            ' zero, the polyline ends at the top middle point as a two-vertex line.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilinea.InsertarPunto(puntoSuperiorCrucetaCeldas)
            End If
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

        End Sub

        ''' <summary>
        ''' Metodo que genera la cabeza de apoyo "tipo danubio" en generación de perfil
        ''' </summary>
        Private Sub CrearYDibujarCabezaDanubio(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            'declaración de variables
            Dim polilinea As CPolilinea = New CPolilinea("[LWPOLYLINE]")
            'punto superior de cadena
            Dim puntoSuperiorCadenaV As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar
            Dim puntoSuperiorCrucetaCeldas As MClases_Genericas.CPunto
            Dim puntoIzqVCruceta1NC As MClases_Genericas.CPunto
            Dim puntoDerVCruceta1NC As MClases_Genericas.CPunto
            Dim puntoIzqVCruceta2NC As MClases_Genericas.CPunto
            Dim puntoDerVCruceta2NC As MClases_Genericas.CPunto
            Dim puntoMedioCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqpreCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerpreCruceta2NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoMedioCruceta2NC As New MClases_Genericas.CPunto
            Dim puntoIzqCruceta2NC As New MClases_Genericas.CPunto
            Dim puntoDerCruceta2NC As New MClases_Genericas.CPunto
            puntoSuperiorCrucetaCeldas = New MClases_Genericas.CPunto
            puntoIzqVCruceta1NC = New MClases_Genericas.CPunto
            puntoDerVCruceta1NC = New MClases_Genericas.CPunto
            puntoIzqVCruceta2NC = New MClases_Genericas.CPunto
            puntoDerVCruceta2NC = New MClases_Genericas.CPunto
            'comprobar cota del punto superior de apoyo
            puntoSuperiorCadenaV = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar

            ' The middle point is located by the same function-index and catenary rule as in the
            ' double circuit head.
            If apoyo.GetIndexFuncion = 0 Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                puntoMedioCruceta1NC = puntoSuperiorCadenaV.Clonar
            End If

            'crear los puntos que definen las crucetas
            puntoIzqpreCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX + apoyo.GetG, 0, _
                                               puntoMedioCruceta1NC.GetZ + apoyo.GetG * Math.Sin(0.2617993877991494))
            ' The inner Izq point lies GetG from the middle along the arm's slope. Its V mark is a
            ' vertical tick from 0.2 above to 0.2 below it. For example, an inner point at Z 31
            ' gives a tick from Z 31.2 to Z 30.8.
            puntoIzqVCruceta1NC = New CPunto(puntoIzqpreCruceta1NC.GetX, 0, _
                                               puntoIzqpreCruceta1NC.GetZ + 0.2)
            puntoDerVCruceta1NC = New CPunto(puntoIzqpreCruceta1NC.GetX, 0, _
                                               puntoIzqpreCruceta1NC.GetZ - 0.2)

            ' The inner Der point mirrors the inner Izq point around the middle point, and its
            ' tick is built in the same way.
            puntoDerpreCruceta2NC = New CPunto(puntoMedioCruceta1NC.GetX - apoyo.GetG, 0, _
                                               puntoMedioCruceta1NC.GetZ - apoyo.GetG * Math.Sin(0.2617993877991494))
            puntoIzqVCruceta2NC = New CPunto(puntoDerpreCruceta2NC.GetX, 0, _
                                               puntoDerpreCruceta2NC.GetZ + 0.2)
            puntoDerVCruceta2NC = New CPunto(puntoDerpreCruceta2NC.GetX, 0, _
                                               puntoDerpreCruceta2NC.GetZ - 0.2)
            ' The lowest arm ends use GetC on the same slope as the inner points, so the inner
            ' points are collinear with the middle and the ends. They lie between the two when
            ' GetG is smaller than GetC.
            puntoIzqCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX + apoyo.GetC, 0, _
                                               puntoMedioCruceta1NC.GetZ + apoyo.GetC * Math.Sin(0.2617993877991494))
            puntoDerCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX - apoyo.GetC, 0, _
                                               puntoMedioCruceta1NC.GetZ - apoyo.GetC * Math.Sin(0.2617993877991494))
            ' This head has only two levels: the upper middle point is GetB above the lower one,
            ' and its arms use GetA.
            puntoMedioCruceta2NC = New CPunto(puntoMedioCruceta1NC.GetX, 0, _
                                              puntoMedioCruceta1NC.GetZ + apoyo.GetB)
            puntoIzqCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX + apoyo.GetA, 0, _
                                              puntoMedioCruceta2NC.GetZ + apoyo.GetA * Math.Sin(0.2617993877991494))
            puntoDerCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX - apoyo.GetA, 0, _
                                               puntoMedioCruceta2NC.GetZ - apoyo.GetA * Math.Sin(0.2617993877991494))
            ' The mast tip is computed only when earth cables are configured. Otherwise it keeps
            ' its empty initial value, and because it is inserted under the same test, that value
            ' never enters a polyline.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                puntoSuperiorCrucetaCeldas = New CPunto(puntoMedioCruceta2NC.GetX, 0, _
                              puntoMedioCruceta2NC.GetZ + apoyo.GetH)
            End If
            'creación de las crucetas

            'generacion de la cruceta 1 para los conductores

            polilinea = New CPolilinea("[LWPOLYLINE]")
            'insertar los puntos en la polilínea
            polilinea.InsertarPunto(puntoSuperiorCadenaV)
            ' The inner Izq point is inserted between the middle and the outer end. Being
            ' collinear, it adds a vertex for the V mark without bending the arm.
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoIzqpreCruceta1NC)
            polilinea.InsertarPunto(puntoIzqCruceta1NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
            'generacion de la cruceta 2 para los conductores
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' Order matters: the polyline goes out from the lowest Der end to the inner Der point,
            ' then back to the middle, up the post to the upper middle and out to the upper Der
            ' end.
            polilinea.InsertarPunto(puntoDerCruceta1NC)
            polilinea.InsertarPunto(puntoDerpreCruceta2NC)
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            polilinea.InsertarPunto(puntoDerCruceta2NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
            'generacion de la cruceta 3 para los conductores
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The upper Izq arm, ending at the mast tip when earth cables exist, or at the upper
            ' middle point otherwise.
            polilinea.InsertarPunto(puntoIzqCruceta2NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilinea.InsertarPunto(puntoSuperiorCrucetaCeldas)
            End If
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
            'trazado de las "V" de las crucetas
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The V-mark polylines get a colour but no SetGrosorLinea call, so they keep the width
            ' CPolilinea starts with and stay thinner than the arms.
            polilinea.InsertarPunto(puntoIzqVCruceta1NC)
            polilinea.InsertarPunto(puntoDerVCruceta1NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The tick on the inner Der point, stored and drawn like the first one.
            polilinea.InsertarPunto(puntoIzqVCruceta2NC)
            polilinea.InsertarPunto(puntoDerVCruceta2NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

        End Sub

        ''' <summary>
        ''' Dibuja un portico de un nivel en el esquema
        ''' </summary>
        Private Sub CrearYDibujarCabezaPort1Nivel(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            'Declaración de variables
            Dim polilinea As CPolilinea = New CPolilinea("[LWPOLYLINE]")
            Dim puntoSuperiorCadenaV As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar
            Dim puntoDerVCruceta2Fase As CPunto
            Dim puntoIzqVCruceta1Fase As CPunto
            Dim puntoDerVCruceta1Fase As CPunto
            Dim puntoIzqVCruceta3Fase As CPunto
            Dim puntoDerVCruceta3Fase As CPunto
            Dim puntoIzqVCruceta4Fase As CPunto
            Dim puntoDerVCruceta4Fase As CPunto
            Dim puntoSuperiorCruceta3Fase As CPunto
            Dim puntoMedioCrucetaConductores As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta1Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta2Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta3Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta1Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta2Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta3Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqVCruceta2Fase As MClases_Genericas.CPunto = New MClases_Genericas.CPunto

            'inicializacion de los puntos que definen las crucetas
            puntoDerVCruceta2Fase = New CPunto
            puntoIzqVCruceta1Fase = New CPunto
            puntoDerVCruceta1Fase = New CPunto
            puntoIzqVCruceta3Fase = New CPunto
            puntoDerVCruceta3Fase = New CPunto
            puntoIzqVCruceta4Fase = New CPunto
            puntoDerVCruceta4Fase = New CPunto
            puntoSuperiorCruceta3Fase = New CPunto

            puntoSuperiorCadenaV = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar
            'calculo de la cota del punto superior de la cadena
            If apoyo.GetIndexFuncion = 0 Then
                ' The single middle point of the one-level portal is placed by the same
                ' function-index and catenary rule as in the other heads.
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    puntoMedioCrucetaConductores = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    puntoMedioCrucetaConductores = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                puntoMedioCrucetaConductores = puntoSuperiorCadenaV.Clonar
            End If

            'calculo de los puntos que definen las crucetas
            puntoIzqCruceta1Fase = New CPunto(puntoMedioCrucetaConductores.GetX + apoyo.GetA / 2, 0, _
                                               puntoMedioCrucetaConductores.GetZ + apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            ' The ends sit at odd multiples of GetA/2 on each side. For example, with GetA = 4 and
            ' the middle at X 10, the Izq ends are at X 12, 16 and 20 and the Der ends at X 8, 4
            ' and 0, so adjacent phases are always GetA apart, even across the middle. Z follows
            ' the same multiples times the sine term.
            puntoIzqCruceta2Fase = New CPunto(puntoMedioCrucetaConductores.GetX + 3 * apoyo.GetA / 2, 0, _
                                               puntoMedioCrucetaConductores.GetZ + 3 * apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            puntoIzqCruceta3Fase = New CPunto(puntoMedioCrucetaConductores.GetX + 5 * apoyo.GetA / 2, 0, _
                                              puntoMedioCrucetaConductores.GetZ + 5 * apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            puntoDerCruceta1Fase = New CPunto(puntoMedioCrucetaConductores.GetX - apoyo.GetA / 2, 0, _
                                               puntoMedioCrucetaConductores.GetZ - apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            puntoDerCruceta2Fase = New CPunto(puntoMedioCrucetaConductores.GetX - 3 * apoyo.GetA / 2, 0, _
                                               puntoMedioCrucetaConductores.GetZ - 3 * apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            puntoDerCruceta3Fase = New CPunto(puntoMedioCrucetaConductores.GetX - 5 * apoyo.GetA / 2, 0, _
                                              puntoMedioCrucetaConductores.GetZ - 5 * apoyo.GetA * Math.Sin(0.2617993877991494) / 2)
            ' The mast tip is GetH above the middle point, since this portal has no upper level to
            ' stack on.
            puntoSuperiorCruceta3Fase = New CPunto(puntoMedioCrucetaConductores.GetX, 0, _
                                              puntoMedioCrucetaConductores.GetZ + apoyo.GetH)
            'coordenadas de las "V" que forman las cruetas
            puntoIzqVCruceta2Fase = New CPunto(puntoIzqCruceta2Fase.GetX, 0, _
                                               puntoIzqCruceta2Fase.GetZ + 0.2)
            ' Ticks mark the two inner ends on each side, numbered 1 and 2. The outermost ends get
            ' no V mark.
            puntoDerVCruceta2Fase = New CPunto(puntoIzqCruceta2Fase.GetX, 0, _
                                               puntoIzqCruceta2Fase.GetZ - 0.2)
            puntoIzqVCruceta1Fase = New CPunto(puntoIzqCruceta1Fase.GetX, 0, _
                                               puntoIzqCruceta1Fase.GetZ + 0.2)
            puntoDerVCruceta1Fase = New CPunto(puntoIzqCruceta1Fase.GetX, 0, _
                                               puntoIzqCruceta1Fase.GetZ - 0.2)
            ' The third and fourth ticks are centred on the first and second Der ends.
            puntoIzqVCruceta3Fase = New CPunto(puntoDerCruceta1Fase.GetX, 0, _
                                               puntoDerCruceta1Fase.GetZ + 0.2)
            puntoDerVCruceta3Fase = New CPunto(puntoDerCruceta1Fase.GetX, 0, _
                                               puntoDerCruceta1Fase.GetZ - 0.2)
            puntoIzqVCruceta4Fase = New CPunto(puntoDerCruceta2Fase.GetX, 0, _
                                               puntoDerCruceta2Fase.GetZ + 0.2)
            puntoDerVCruceta4Fase = New CPunto(puntoDerCruceta2Fase.GetX, 0, _
                                               puntoDerCruceta2Fase.GetZ - 0.2)
            'creación de las crucetas
            'cruceta 1
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The first polyline is the whole Izq half of the beam: chain top, middle, then the
            ' three Izq ends in order of distance, all along one straight line.
            polilinea.InsertarPunto(puntoSuperiorCadenaV)
            polilinea.InsertarPunto(puntoMedioCrucetaConductores)
            polilinea.InsertarPunto(puntoIzqCruceta1Fase)
            polilinea.InsertarPunto(puntoIzqCruceta2Fase)
            polilinea.InsertarPunto(puntoIzqCruceta3Fase)


            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'cruceta 2
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The second polyline runs from the outermost Der end inward to the middle, then
            ' optionally up to the mast tip. With the first polyline, it spans the full beam
            ' without repeating a segment.
            polilinea.InsertarPunto(puntoDerCruceta3Fase)
            polilinea.InsertarPunto(puntoDerCruceta2Fase)
            polilinea.InsertarPunto(puntoDerCruceta1Fase)
            polilinea.InsertarPunto(puntoMedioCrucetaConductores)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilinea.InsertarPunto(puntoSuperiorCruceta3Fase)
            End If
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)

            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
            'trazado de las "V" de cruceta

            'trazado de la v de la cruceta 2 Fase
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' Each tick is a separate two-point polyline, so it can be stored and drawn on its
            ' own.
            polilinea.InsertarPunto(puntoIzqVCruceta2Fase)
            polilinea.InsertarPunto(puntoDerVCruceta2Fase)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'trazado de la v de la cruceta 1 Fase
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The tick for the innermost Izq end.
            polilinea.InsertarPunto(puntoIzqVCruceta1Fase)
            polilinea.InsertarPunto(puntoDerVCruceta1Fase)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'trazado de la v de la cruceta 3 Fase
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The tick for the innermost Der end.
            polilinea.InsertarPunto(puntoIzqVCruceta3Fase)
            polilinea.InsertarPunto(puntoDerVCruceta3Fase)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'trazado de la v de la cruceta 4 Fase
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The tick for the second Der end; it mirrors the tick for the second Izq end.
            polilinea.InsertarPunto(puntoIzqVCruceta4Fase)
            polilinea.InsertarPunto(puntoDerVCruceta4Fase)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

        End Sub
        ''' <summary>
        ''' Crea la cabeza de apoyo de dos cruceta en portico y la dibuja sobre el perfil 
        ''' </summary>
        Private Sub CrearYDibujarCabezaPort2Niveles(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal representar As Boolean = True)
            'declaración variables
            Dim polilinea As CPolilinea = New CPolilinea("[LWPOLYLINE]")
            'punto superior de cadena
            Dim puntoSuperiorCadenaV As MClases_Genericas.CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar
            Dim puntoMedioCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta1NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoMedioCruceta2NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoIzqCruceta2NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoDerCruceta2NC As MClases_Genericas.CPunto = New MClases_Genericas.CPunto
            Dim puntoSuperiorCrucetaCeldas As MClases_Genericas.CPunto = New MClases_Genericas.CPunto

            'inicializacion de variables
            puntoSuperiorCadenaV = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar

            'calculo de los puntos que definen la cruceta
            If apoyo.GetIndexFuncion = 0 Then
                ' The lower middle point is placed by the same function-index and catenary rule as
                ' in the other heads.
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud)
                Else
                    puntoMedioCruceta1NC = New CPunto(puntoSuperiorCadenaV.GetX, 0, _
                                                    puntoSuperiorCadenaV.GetZ +
                                                    MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(apoyo.GetVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud)
                End If
            Else
                puntoMedioCruceta1NC = puntoSuperiorCadenaV.Clonar
            End If

            ' Both levels use GetA as the half-length on each side, unlike the double circuit
            ' head, which uses a different dimension for each level.
            puntoIzqCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX + apoyo.GetA, 0,
                                            puntoMedioCruceta1NC.GetZ + apoyo.GetA * Math.Sin(0.2617993877991494))
            puntoDerCruceta1NC = New CPunto(puntoMedioCruceta1NC.GetX - apoyo.GetA, 0, _
                                            puntoMedioCruceta1NC.GetZ - apoyo.GetA * Math.Sin(0.2617993877991494))
            ' The upper middle point is GetB above the lower one, with the same X.
            puntoMedioCruceta2NC = New CPunto(puntoMedioCruceta1NC.GetX, 0, puntoMedioCruceta1NC.GetZ + apoyo.GetB)
            puntoIzqCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX + apoyo.GetA, 0, _
                                            puntoMedioCruceta2NC.GetZ + apoyo.GetA * Math.Sin(0.2617993877991494))
            puntoDerCruceta2NC = New CPunto(puntoMedioCruceta2NC.GetX - apoyo.GetA, 0, _
                                            puntoMedioCruceta2NC.GetZ - apoyo.GetA * Math.Sin(0.2617993877991494))
            ' The mast tip is GetH above the upper middle point. It is always computed but only
            ' inserted when earth cables exist.
            puntoSuperiorCrucetaCeldas = New CPunto(puntoMedioCruceta2NC.GetX, 0, puntoMedioCruceta2NC.GetZ + apoyo.GetH)

            'crear las crucetas

            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The first polyline covers the chain segment from the chain top to the lower middle
            ' point and the lower Izq arm.
            polilinea.InsertarPunto(puntoSuperiorCadenaV)
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoIzqCruceta1NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If

            'generacion de la cruceta 2
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' This polyline zigzags: lower Der end, lower middle, up the post, then out to the
            ' upper Der end.
            polilinea.InsertarPunto(puntoDerCruceta1NC)
            polilinea.InsertarPunto(puntoMedioCruceta1NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            polilinea.InsertarPunto(puntoDerCruceta2NC)
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
            'generación de la cruceta superior y de tierra
            polilinea = New CPolilinea("[LWPOLYLINE]")
            ' The upper Izq arm, extended to the mast tip only when GetNumPredCablesTierra is
            ' positive.
            polilinea.InsertarPunto(puntoIzqCruceta2NC)
            polilinea.InsertarPunto(puntoMedioCruceta2NC)
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                polilinea.InsertarPunto(puntoSuperiorCrucetaCeldas)
            End If
            polilinea.SetColor(apoyo.GetEntidadApoyo.GetColor)
            polilinea.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(polilinea)
            If representar = True Then
                DibujarEntidad(polilinea, False)
            End If
        End Sub

    End Class

End Module
