' Draws a pole's cable-point profile onto a caller-supplied Graphics, scaling each point's X and Y
' so the farthest points reach fixed fractions of the width and height. Selected-level points and
' an arrow mark the chosen level. The module also turns an image into JPEG bytes, gives ATanH,
' ASinH and CotH as logarithm and exponential formulas, and returns the maximum of a Double array
' with a lower bound. The drawing routine reads the support only through its cable-point vector
' and query methods and keeps no state between calls.
Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas
Imports System.Drawing.Imaging
Imports System.Math
Imports System.IO
Partial Public Module MFuncionesGenericas

#Region "Funciones Graficas"

    Friend Sub DibujarImagenPerfilNivelCasosParticulares( _
        ByRef grafico As Graphics, ByRef apoyo As CApoyo, _
        ByVal ancho As Integer, ByVal alto As Integer, _
        ByVal nivelSeleccionado As Double, _
        ByVal colorFondo As Integer(), ByVal grosorLinea As Integer, _
        ByVal tamanioTexto As Integer, ByVal radioCirculo As Integer)

        ' colorFondo needs at least three entries, read as red, green and blue in the 0-255 range.
        Using brochaFondo As New SolidBrush(Color.FromArgb(colorFondo(0), colorFondo(1), colorFondo(2)))
            grafico.FillRectangle(brochaFondo, _
                                  0, 0, ancho, alto)
        End Using
        ' With no cable points only the background is painted; the font, brush and pen are created
        ' and disposed only inside this branch.
        If apoyo.GetVectorPuntosCable.Count > 0 Then

            Dim fuente As New Font("Times New Roman", tamanioTexto)
            Dim fbrush As New SolidBrush(Color.Black)
            Dim lapizPerfil As New Pen(COLOR_LINEA_PERFIL, grosorLinea)

            Dim altoCirculo As Integer = 2 * radioCirculo

            'Definiendo el primer zoom (Vertical),

            Dim alturaLineaEditada As Integer
            Dim alturaLineaContraEditada As Integer
            Dim noRepetirIntervalo As Integer = 26
            Dim altoDisponible As Integer
            ' The height is split into 26 parts. The bottom of the drawing area sits at 21/26 of
            ' the height when ExistePuntoCableContraLinea(True) holds, else at 25/26; e.g. alto =
            ' 260 gives 210 or 250.
            If apoyo.ExistePuntoCableContraLinea(True) Then
                altoDisponible = 21 * alto / noRepetirIntervalo
            Else
                altoDisponible = 25 * alto / noRepetirIntervalo
            End If
            ' Top margin: 5/26 of the height when ExistePuntoCableContraLinea(False) holds, else
            ' 1/26, floored; alto = 260 gives 50 or 10.
            If apoyo.ExistePuntoCableContraLinea(False) Then
                alturaLineaContraEditada = Math.Floor(5 * alto / noRepetirIntervalo)
            Else
                alturaLineaContraEditada = Math.Floor(1 * alto / noRepetirIntervalo)
            End If

            Dim numeroParalelipipedos As Integer = apoyo.GetMaxNivelSegunArmado + 1
            Dim distanciaNivelesContraPared As Double = 20
            Dim alturaDisponibleNivel As Double

            Dim altoMaximoCable As Double = 0
            Dim anchoMaximoCable As Double = 0

            ' Finds the largest absolute X and Y over all points, so negative coordinates scale
            ' the same as positive ones.
            For Each nodo As CPuntoCable In apoyo.GetVectorPuntosCable

                If Math.Abs(nodo.GetX) > anchoMaximoCable Then
                    anchoMaximoCable = Math.Abs(nodo.GetX)
                End If
                If Math.Abs(nodo.GetY) > altoMaximoCable Then
                    altoMaximoCable = Math.Abs(nodo.GetY)
                End If
            Next

            ' Pixels per unit of Y, chosen so the highest point lands on the top margin. Example:
            ' altoDisponible 250, margin 10, max Y 11 gives (250-20-10)/11 = 20; Y = 11 then maps
            ' to 250-20-220 = 10.
            If altoMaximoCable <> 0 Then
                alturaDisponibleNivel = Math.Abs((altoDisponible - distanciaNivelesContraPared - alturaLineaContraEditada) / (altoMaximoCable))
            Else
                alturaDisponibleNivel = 0
            End If

            Dim anchoCable As Double
            ' Pixels per unit of X from the centre to 5/6 of the width. Example: ancho 600, max
            ' |X| 4 gives (500-300)/4 = 50, so X = 4 lands at 500 and X = -4 at 100.
            If anchoMaximoCable <> 0 Then
                anchoCable = (5 * (ancho / 6) - (ancho / 2)) / anchoMaximoCable
            Else
                anchoCable = 0
            End If
            Dim posCruceta As Double = ancho / 2

            'Dibujar puntos del cable

            grafico.DrawLine(lapizPerfil, ancho \ 2, alturaLineaContraEditada, ancho \ 2, altoDisponible)

            Dim alturaNivel As Double
            Dim miPuntoCable As CPuntoCable

            For indiceCable = 0 To apoyo.GetVectorPuntosCable.Count - 1


                miPuntoCable = apoyo.GetVectorPuntosCable(indiceCable)

                ' Y = 0 sits 20 pixels above the bottom of the drawing area, and larger Y moves
                ' the point upward.
                alturaNivel = altoDisponible - distanciaNivelesContraPared - (alturaDisponibleNivel * miPuntoCable.GetY)

                ' Points with X = 0 lie on the central vertical line and get a circle and label
                ' but no arm line.
                If miPuntoCable.GetX = 0 Then

                    ' Highlighting uses exact Double equality between the selected level and the
                    ' point's level.
                    If nivelSeleccionado = miPuntoCable.GetNivel Then
                        grafico.FillEllipse(COLOR_CONDUCTOR_EN_LINEA, New Rectangle((ancho \ 2) - radioCirculo, alturaNivel - radioCirculo, altoCirculo, altoCirculo))
                    Else
                        grafico.FillEllipse(COLOR_CONDUCTOR, New Rectangle((ancho \ 2) - radioCirculo, alturaNivel - radioCirculo, altoCirculo, altoCirculo))
                    End If

                    ' Labels are the 1-based position in the point vector, drawn below and right
                    ' of the circle.
                    grafico.DrawString((indiceCable + 1), fuente, fbrush, ancho \ 2 + radioCirculo, alturaNivel + radioCirculo)
                Else


                    ' Ordinary supports, and special-support points whose crossarm is Izquierda,
                    ' get a horizontal arm; the other special-support points are drawn on a
                    ' diagonal.
                    If Not apoyo.EsApoyoEspecial OrElse apoyo.GetVectorPuntosCable(indiceCable).GetCamposApoyoEspecial.GetPosCruceta = ECruceta.Izquierda Then '0

                        grafico.DrawLine(lapizPerfil, ancho \ 2, alturaNivel, posCruceta + miPuntoCable.GetX * anchoCable, alturaNivel)

                        If nivelSeleccionado = miPuntoCable.GetNivel Then
                            grafico.FillEllipse(COLOR_CONDUCTOR_EN_LINEA, New Rectangle(CInt(posCruceta + miPuntoCable.GetX * anchoCable) - radioCirculo, alturaNivel - radioCirculo, altoCirculo, altoCirculo))
                        Else
                            grafico.FillEllipse(COLOR_CONDUCTOR, _
                                                New Rectangle(CInt(posCruceta + miPuntoCable.GetX * anchoCable) - radioCirculo _
                                                              , alturaNivel - radioCirculo, altoCirculo, altoCirculo))
                        End If

                        grafico.DrawString((indiceCable + 1), fuente, fbrush, _
                                           CInt(posCruceta + miPuntoCable.GetX * anchoCable) - radioCirculo, alturaNivel + radioCirculo)
                    Else
                        ' Cos(-π/4) ≈ 0.707 and Sin(-π/4) ≈ -0.707, so at half horizontal scale a
                        ' positive X goes right and up. Example: anchoCable 50, X = 4 gives an
                        ' offset of 100 along the diagonal, about +71 in x and -71 in y.
                        grafico.DrawLine(lapizPerfil, ancho \ 2, alturaNivel, ancho \ 2 + CInt(miPuntoCable.GetX * (anchoCable / 2) * Cos(1 * (-(PI / 4)))), alturaNivel + (miPuntoCable.GetX * (anchoCable / 2) * Sin(1 * (-(PI / 4)))))

                        If nivelSeleccionado = miPuntoCable.GetNivel Then
                            grafico.FillEllipse(COLOR_CONDUCTOR_EN_LINEA, New Rectangle(ancho \ 2 + CInt(miPuntoCable.GetX * anchoCable / 2 * Cos(1 * (-(PI / 4)))) - radioCirculo, CInt(alturaNivel + miPuntoCable.GetX * anchoCable / 2 * Sin(1 * (-(PI / 4)))) - radioCirculo, altoCirculo, altoCirculo))
                        Else
                            grafico.FillEllipse(COLOR_CONDUCTOR, New Rectangle(ancho \ 2 + CInt(miPuntoCable.GetX * anchoCable / 2 * Cos(1 * (-(PI / 4)))) - radioCirculo, CInt(alturaNivel + miPuntoCable.GetX * anchoCable / 2 * Sin(1 * (-(PI / 4)))) - radioCirculo, altoCirculo, altoCirculo))
                        End If

                        grafico.DrawString((indiceCable + 1), fuente, fbrush, ancho \ 2 + CInt(miPuntoCable.GetX * anchoCable / 2 * Cos(1 * (-(PI / 4)))) - radioCirculo, CInt(alturaNivel + miPuntoCable.GetX * anchoCable / 2 * Sin(1 * (-(PI / 4)))) + radioCirculo)
                    End If

                End If

                ' -1 means no level is selected. Otherwise the arrow is placed at the Y of the
                ' first point with that level, or at Y = 0 if none matches.
                If nivelSeleccionado <> -1 Then
                    Dim alturaNivelSeleccionado As Double = 0

                    For Each nodoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                        If nodoCable.GetNivel = nivelSeleccionado Then
                            alturaNivelSeleccionado = nodoCable.GetY
                            Exit For
                        End If
                    Next
                    Dim alturaFlecha As Double = altoDisponible - distanciaNivelesContraPared - (alturaDisponibleNivel * alturaNivelSeleccionado)

                    ' Arrow shaft from 12.5/14 to 13.5/14 of the width. The two head strokes rise
                    ' and fall by alto/48 toward 12.9/14, so the arrow points left at the level.
                    grafico.DrawLine(lapizPerfil, 12.5 * ancho / 14, alturaFlecha, 13.5 * (ancho / 14), alturaFlecha)
                    grafico.DrawLine(lapizPerfil, 12.5 * ancho / 14, alturaFlecha, 12.9 * (ancho / 14), alturaFlecha - alto / 48)
                    grafico.DrawLine(lapizPerfil, 12.5 * ancho / 14, alturaFlecha, 12.9 * (ancho / 14), alturaFlecha + alto / 48)

                End If

            Next

            lapizPerfil.Dispose()
            fbrush.Dispose()
            fuente.Dispose()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Encodes the image as JPEG in memory and copies the whole stream into a new byte array.
    ''' </summary>
    Public Function ImageToByte(ByVal data As Image) As Byte()

        ' Buffering
        Dim streambufferio As New MemoryStream()
        data.Save(streambufferio, ImageFormat.Jpeg)

        ' A VB array bound is the upper index, so Length - 1 gives exactly Length bytes.
        Dim ImageAsByte(CInt(streambufferio.Length - 1)) As Byte

        ' Save leaves the position at the end of the stream. Without this rewind, Read would copy
        ' nothing.
        streambufferio.Position = 0
        streambufferio.Read(ImageAsByte, 0, CInt(streambufferio.Length))

        streambufferio.Close()

        Return ImageAsByte


    End Function

    Enum TipoFormatoTextoImagenPlanta
        Anterior
        Posterior
        Derivacion
    End Enum

    ''' <summary>
    ''' Computes ½·ln((1+x)/(1-x)); e.g. 0.5 gives ln(3)/2 ≈ 0.549. Values with |x| ≥ 1 fall outside
    ''' the real domain, and x = 1 gives Infinity through Double division by zero.
    ''' </summary>
    Public Function ATanH(ByVal value As Double) As Double
        If value = 0 Then Return 0
        Return Log((1.0 + value) / (1.0 - value)) / 2
    End Function

    ''' <summary>
    ''' Computes ln(x + √(x²+1)), which is 0 at x = 0.
    ''' </summary>
    Public Function ASinH(ByVal value As Double) As Double
        Return Log((value + Sqrt(value * value + 1)))
    End Function

    ''' <summary>
    ''' Computes cosh/sinh from exponentials. At 0 the denominator is 0, giving Infinity.
    ''' </summary>
    Public Function CotH(ByVal value As Double) As Double
        Return ((Exp(value) + Exp(-value)) / (Exp(value) - Exp(-value)))
    End Function

    ''' <summary>
    ''' devuelve el maximo de un vector
    ''' </summary>
    ''' <param name="vector">vector al que extraerle el maximo</param>
    ''' <param name="minValue">valor minimo que devolver</param>
    ''' <returns>devuelve el mayor entre el maximo del vector y minValue. si el vector es nulo o esta vacio, devuelve minValue (como minimo double.MinValue)</returns>
    Public Function CalcularMaximoEnVector(ByRef vector() As Double, Optional ByVal minValue As Double = Double.MinValue) As Object
        ' The running maximum starts at the larger of Double.MinValue and minValue, so minValue
        ' acts as a floor. Example: {3, 7} with minValue 10 gives 10, and with the default it
        ' gives 7.
        Dim max As Double = MaxDouble(Double.MinValue, minValue)
        If vector IsNot Nothing Then
            For Each item As Double In vector
                If item > max Then
                    max = item
                End If
            Next
        End If
        ' The Double is returned boxed as Object. A Nothing or empty vector yields the starting
        ' floor.
        Return max
    End Function
End Module
