' Writes one support's column of data into the "Guitarra__ptw_" layer of the drawing through
' PlanoGUI. The support is taken from the global support list by position. Its values are written
' as text rows at fixed vertical offsets below puntoBase, all aligned on the X of the support's
' first node plus an optional shift. Elevations add the form's incrementoCota. Option Compare Text
' makes the string comparison of the fastening type ignore case.
Option Compare Text

Imports MapWinGIS
Imports VECAD_OCXLib
Imports PosteWin_v4._0.MClases_Genericas


Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' posApoyo is the zero-based index into the support list and also gives the printed point
    ''' number (index 3 prints "Nº 4"). puntoBase is only read here, never reassigned. vano is the
    ''' span to the previous support. finCanton draws the closing line at the end of a section.
    ''' </summary>
    Public Sub DibujarDatosApoyoEnGuitarra(ByVal posApoyo As Integer, ByRef puntoBase As CPunto, ByVal vano As Double, ByVal finCanton As Boolean, Optional ByVal desplazamientoX As Double = 0)

        ''''desplazamiento en x del punto inicio
        Dim angulo As Double = 0
        ' Item throws if posApoyo is outside the list, so callers must pass a valid index.
        Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo)
        Dim rowApoyoBD As DataRow = Nothing

        ' The layer is selected before any text or line is added, so every entity below lands on
        ' it.
        Me.PlanoGUI.SetCurLayerByName("Guitarra__ptw_")

        With (apoyo)

            '--------------------------------------------------------------------- numero
            Me.PlanoGUI.AddMText(.GetDenominacion(), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 1.3, 0, 7, 0)


            ' The first support has no previous span, so its span row shows the distance from the
            ' origin instead. Each row's Y is the base Y minus its offset minus 1.3: with a base Y
            ' of 200 this row sits at 200 - 7.5 - 1.3 = 191.2.
            If posApoyo = 0 Then   'distancia desde origen
                '''--------------------------------------------------------------------- distancia de vano
                Me.PlanoGUI.AddMText(.GetDistanciaOrigen(), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 7.5 - 1.3, 0, 7, 0)
            Else
                '''--------------------------------------------------------------------- distancia de vano
                Me.PlanoGUI.AddMText(Math.Round(vano, 2), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 7.5 - 1.3, 0, 7, 0)
            End If


            '--------------------------------------------------------------------- distancia acumulada
            Me.PlanoGUI.AddMText(Math.Round(.GetDistanciaOrigen, 2), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 17.5 - 1.3, 0, 7, 0)

            '--------------------------------------------------------------------- cota
            Me.PlanoGUI.AddMText(Math.Round(.GetPrimerNodo.GetZ + incrementoCota, 2), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 27.5 - 1.3, 0, 7, 0)

            '--------------------------------------------------------------------- Punto
            Me.PlanoGUI.AddMText(String.Format("Nº {0}", posApoyo + 1), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 45 - 1.3, 0, 7, 0)


            '--------------------------------------------------------------------- desvio
            If .EsDeAngulo AndAlso Not .EsPrimerOUltimoApoyo Then

                ' The stored deviation is sexagesimal. It is kept as is, or converted to
                ' centesimal, depending on the configured angle unit.
                If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
                    angulo = .GetAnguloSexDesvio
                Else
                    ' Converting first means the later deviation-to-included-angle step receives a
                    ' value already in the unit it is told about.
                    angulo = MFuncionesGenericas.SexagACent(.GetAnguloSexDesvio)
                End If

                ' When the configuration asks for the included angle rather than the deviation,
                ' the value is converted using the same unit flag.
                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio Then
                    'SI ES COMPRENDIDO TENGO QUE PASAR EL ANGULO A COMPREDIDO
                    angulo = MFuncionesGenericas.DesvioAComprendido(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal, angulo)
                End If

                ' Only angle supports that are not the first or last get a numeric value in the
                ' row at offset 50.
                Me.PlanoGUI.AddMText(Math.Round(angulo, 2), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 50 - 1.3, 0, 7, 0)

            Else
                ' Straight supports, and the first and last supports, show "---" so the row still
                ' has an entry.
                Me.PlanoGUI.AddMText("---", 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 50 - 1.3, 0, 7, 0)
            End If

            '--------------------------------------------------------------------- heslen
            If .GetHayApoyoSeleccionado Then


                'denominacion apoyo
                Me.PlanoGUI.AddMText(.GetDenominacionApoyoSeleccionado(-1), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 55 - 1.3, 0, 7, 0)

                ' The selected catalogue row supplies the dimensions below. Each column is read by
                ' name, so the row must contain every column referenced.
                rowApoyoBD = .GetApoyoSeleccionado

                ' Rows 70 to 85 are written for every selected support. The foundation rows that
                ' follow depend on the fastening type.
                With rowApoyoBD

                    'D
                    Me.PlanoGUI.AddMText(Math.Round(rowApoyoBD("D"), 2), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 70 - 1.3, 0, 7, 0)

                    'a,c,g
                    Me.PlanoGUI.AddMText(String.Format("a={0} c={1} g={2}", Math.Round(rowApoyoBD("a"), 2), Math.Round(rowApoyoBD("c"), 2), Math.Round(rowApoyoBD("g"), 2)), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 75 - 1.3, 0, 7, 0)

                    'b
                    Me.PlanoGUI.AddMText(Math.Round(rowApoyoBD("b"), 2), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 80 - 1.3, 0, 7, 0)

                    'Altura suelo cruceta
                    Me.PlanoGUI.AddMText(Math.Round(rowApoyoBD("Altura suelo_cruceta"), 2), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 85 - 1.3, 0, 7, 0)

                    ' A monoligado foundation fills rows 95 to 105 with three values. Any other
                    ' value is labelled as cupula and fills rows 95 to 120 with six values.
                    ' Excavation at 125 is written for both.
                    If rowApoyoBD("MONOL/4PATAS") = MConfiguracion.TIPOS_SUJECION(TIPO_SUJECION.MONOLIGADO) Then

                        'el tipo case lo pone como prueba - presenta dos posibles hormigonados
                        Me.PlanoGUI.AddMText(MConfiguracion.TIPOS_SUJECION(TIPO_SUJECION.MONOLIGADO), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 95 - 1.3, 0, 7, 0)

                        'aFm
                        Me.PlanoGUI.AddMText(rowApoyoBD("aFm"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 100 - 1.3, 0, 7, 0)

                        'hFm
                        Me.PlanoGUI.AddMText(rowApoyoBD("hFm"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 105 - 1.3, 0, 7, 0)

                    Else

                        'el tipo case lo pone como prueba - presenta dos posibles hormigonados
                        Me.PlanoGUI.AddMText(MConfiguracion.TIPOS_SUJECION(TIPO_SUJECION.CUPULA), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 95 - 1.3, 0, 7, 0)

                        'af4p
                        Me.PlanoGUI.AddMText(rowApoyoBD("aF4p"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 100 - 1.3, 0, 7, 0)

                        'HF4p
                        Me.PlanoGUI.AddMText(rowApoyoBD("HF4p"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 105 - 1.3, 0, 7, 0)

                        'hmF4p
                        Me.PlanoGUI.AddMText(rowApoyoBD("hmF4p"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 110 - 1.3, 0, 7, 0)

                        'bF4p
                        Me.PlanoGUI.AddMText(rowApoyoBD("bF4p"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 115 - 1.3, 0, 7, 0)

                        'cF4p
                        Me.PlanoGUI.AddMText(rowApoyoBD("cF4p"), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 120 - 1.3, 0, 7, 0)
                    End If

                    'EXCAVACION
                    Me.PlanoGUI.AddMText(Math.Round(rowApoyoBD("Excavación"), 2), 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 125 - 1.3, 0, 7, 0)

                End With

            End If


            ' This row sits at offset 60, between the deviation and the dimension rows, so rows
            ' are not written in vertical order. In NL mode it shows the name of the configured
            ' type and function. Otherwise it shows the function text plus "S.N." for safety index
            ' 0 and "S.R." for any other index.
            Me.PlanoGUI.AddMText(If(Not MConfiguracionEjecutable.General.EsModoNL, .GetTextFuncion & " - " & If(.GetIndexSeguridad = 0, "S.N.", "S.R."), MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(.GetIndexTipoYFuncionApoyoNL()).GetDenominacion), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 60 - 1.3, 0, 7, 0)
            ' The arrangement text goes in the row at offset 65.
            Me.PlanoGUI.AddMText(.GetTextArmado, 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 65 - 1.3, 0, 7, 0)
            ' Index 0 prints SUSPENSION, and every other index prints AMARRE.
            Me.PlanoGUI.AddMText(If(.GetIndexFuncion = 0, MConfiguracion.FUNCIONES_APOYOS(FUNCION_APOYO.SUSPENSION), MConfiguracion.FUNCIONES_APOYOS(FUNCION_APOYO.AMARRE)), 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 90 - 1.3, 0, 7, 0)


            ' A vertical tick from offset 130 to 145 marks the support's column in the lower part
            ' of the band.
            Me.PlanoGUI.AddLine(.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 130, 0, .GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 145, 0)

            'LINEA DE TERMINACION DE LA GUITARRA POR EL FINAL
            If finCanton Then
                ' At the end of a section, the line is continued from 145 down to 165 to close the
                ' band.
                Me.PlanoGUI.AddLine(apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 145, 0, apoyo.GetPrimerNodo.GetX() + desplazamientoX, puntoBase.GetY() - 165, 0)
            End If

        End With

    End Sub

End Class
