Option Compare Text

Imports PosteWin_v4._0.MConfiguracionEjecutable.Gestor_Preferencias
Imports PosteWin_v4._0.MClases_Genericas

Imports System.Threading
Imports System.Xml.Serialization

Partial Public Module MClases_Genericas

    Partial Public Class CGeneral


        ''' <summary>
        ''' Código común, independiente de cada servidor, para cada apoyo, que gestiona la selección del apoyo, el cálculo de dicho apoyo, etc
        ''' </summary>
        ''' <remarks></remarks>


#Region "DECLARACCIÓN DE OBJETOS GLOBALES"

        'LISTADO CON LAS CLASES MEDIANTE LAS QUE SE REPRESENTANN LOS APOYOS PARA EL GRAFICO DEL VANO Y DATOS RELEVANTES DEL CALCULO
#End Region

#Region "FUNCIONES AUXILIARES"
        ''' <summary>
        ''' FUNCION AUXILIAR PARA EL CONSULTAR UN APOYO PREVIAMENTE SELECCIONADO ENTRE LOS APOYOS DE LA TABLA DADA
        ''' </summary>
        ''' <param name="dtable">Tabla de apoyos para  extraer el apoyo que se quiere consultar si estaba seleccionado previamente. Se corresponde con una tabla de los datos grabados en el xml de cada apoyo, en el bloque provisional "TABLA_PROVISIONAL" </param>
        ''' <param name="tupla">Tupla del apoyo</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Protected Function GetPositionApoyoSeleccionado(ByRef dtable As DataTable,
                                             ByRef tupla As DataRow) As Integer
            ' Returns the first row that matches family, name and arming. Returns -1 when there is
            ' no match or the table is empty.
            For i = 0 To dtable.Rows.Count - 1
                If (tupla("Familia").ToString().Equals(dtable.Rows(i)("Familia")) _
                    AndAlso tupla("Denominación").ToString().Equals(dtable.Rows(i)("Denominación")) _
                    AndAlso Convert.ToString(tupla("Den armado").ToString().Equals(dtable.Rows(i)("Den armado")))) Then
                    Return i
                End If
            Next
            Return -1
        End Function

#End Region

#Region "FUNCIONES PARA EL CALCULO PARA SELECCION Y CALCULO DE APOYOS ELEGIDOS"

        ''' <summary>
        ''' Runs on its own thread and polls apoyoEnEleccion, which ElegirApoyos raises once per
        ''' pole.
        ''' </summary>
        Private Sub EsperaDuranteEleccion()
            'fecha: 05-05-2017
            'objetivo: realizar la espera visual en la que se indica el progreso de la seleccion de apoyos a traves de la barra de progreso recursivamente
            Dim final As Boolean = False
            'CONFIGURACION DE FORMULARIO DE ESPERA
            With FProgreso
                .StartPosition = FormStartPosition.CenterScreen
                .Show()
                .BringToFront()
                .TopMost = True
                .Text = "Seleccionando Apoyos"
                .PBProgreso.Value = 0
                .PBProgreso.Maximum = listadoApoyos.Count
            End With
            '
            'LANZAMIENTO DE LA ESPERA
            Do
                '
                'evaluo fin de espera
                final = apoyoEnEleccion = listadoApoyos.Count

                'ACTUALIZO DATOS DE PROGRESO DE CÁLCULO DE LA VISUALIZACIÓN DE LAS ALTERNATIVAS
                With FProgreso
                    .LProgreso.Text = "SELECCIONANDO APOYO " & apoyoEnEleccion & " DE " & listadoApoyos.Count
                    .PBProgreso.Value = apoyoEnEleccion
                    .Refresh()
                    ' DoEvents and the 150 ms sleep let the form repaint between polls.
                    Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(150)
                End With
            Loop Until final
            '
            'CIERRO ELEMENTO FORMULARIO DE ESPERA
            FProgreso.Close()
            '
        End Sub

        ''' <summary>
        ''' Selecciona y calcula el primer apoyo válido de la tabla de selección, opcionalmente de una familia dada
        ''' </summary>
        ''' <param name="apoyo">Apoyo que se calcula</param>
        ''' <param name="dsTablaSeleccion">Tabla de apoyos candidatos. Si no se indica se usa la del propio apoyo</param>
        ''' <param name="familia">Familia a la que debe pertenecer el apoyo elegido</param>
        ''' <returns>Posición del apoyo elegido en la tabla o -1 si no hay ninguno válido</returns>
        ''' <remarks>Los apoyos candidatos que no se pueden calcular se eliminan de la tabla</remarks>
        Public Function SeleccionarPrimerApoyoValido(ByRef apoyo As CApoyo,
                                                     Optional ByRef dsTablaSeleccion As DataTable = Nothing,
                                                     Optional familia As String = Nothing) As Integer
            Dim i As Integer = 0
            Dim porcentajes() As Double
            '
            If (dsTablaSeleccion Is Nothing) Then dsTablaSeleccion = apoyo.GetDataTableApoyosSeleccionados
            '
            While i < dsTablaSeleccion.Rows.Count
                '
                'AVANZO HASTA EL PRIMER APOYO DE LA FAMILIA INDICADA
                If (familia IsNot Nothing) Then
                    ' Under Option Compare Text this <> is a case-insensitive text comparison. The
                    ' Equals calls in GetPositionApoyoSeleccionado are not.
                    While i < dsTablaSeleccion.Rows.Count AndAlso dsTablaSeleccion.Rows(i)("Familia") <> familia
                        i += 1
                    End While
                End If
                '
                If (i < dsTablaSeleccion.Rows.Count) Then
                    ' A candidate counts as valid only when its "Archivo" calculates for this
                    ' pole.
                    If (CalcularApoyo(dsTablaSeleccion.Rows(i)("Archivo"), apoyo)) Then
                        dsTablaSeleccion.Rows(i)("CALCULADO") = True
                        If (Not MConfiguracionEjecutable.General.EsModoNL) Then
                            ' Outside NL mode the vector must hold at least five values, mapped in
                            ' this order to the five percentage columns.
                            porcentajes = apoyo.GetVectorPorcentajes
                            dsTablaSeleccion.Rows(i)("P1H") = porcentajes(0)
                            dsTablaSeleccion.Rows(i)("P2H") = porcentajes(1)
                            dsTablaSeleccion.Rows(i)("P3H") = porcentajes(2)
                            dsTablaSeleccion.Rows(i)("P4HRC") = porcentajes(3)
                            dsTablaSeleccion.Rows(i)("P4HRHT") = porcentajes(4)
                        End If
                        ' The index returned is counted after any removals, so it points into the
                        ' shortened table.
                        Return i
                    End If
                    '
                    'EL APOYO NO ES VALIDO, LO ELIMINO DE LA TABLA
                    dsTablaSeleccion.Rows.RemoveAt(i)
                End If
            End While
            Return -1
        End Function

        ''' <summary>
        ''' Esta función determina y asigna los apoyos definitivamente elegidos en la alternativa
        ''' </summary>
        ''' <param name="tipoFundacion4P">Tipo de fundación elegida</param>
        ''' <param name="tipoOrdenacion">1:económico // 2:Constructivo</param>
        ''' <param name="familias">Denominación de la Familias con la que se quiere determinar el apoyo a instalar</param>
        ''' <param name="tipoCruceta">Tipo de cruceta elegido</param>
        ''' <param name="hayAlgunApoyoParaElegir">Indica si alguno de los apoyos de la alternativa en cuestión puede ser elegido o aloján una nueva propuesta de apoyo asignable</param>
        ''' <remarks>
        ''' FUNCIÓN PARA EL CÁLCULO Y DETERMINACIÓN DE APOYOS ELEGIDO EN LA ALTERNATIVA O APOYOS
        ''' Utiliza las herramientas del Gestor de Preferencias del usuario
        ''' </remarks>
        Public Function ElegirApoyos(tipoFundacion4P As Integer,
                                     tipoOrdenacion As Decimal,
                                     ByRef familias() As String,
                                     tipoCruceta As String,
                                     ByRef hayAlgunApoyoParaElegir As Boolean) As String
            Var_Debug = True
            '
            'fecha: 05-05-2017
            'objetivo: ejecutar la selección del apoyo mediante el thread de espera, por tanto aquí se ejecuta la función de selección de apoyo para cada uno de los apoyos activos con permiso para ser elegido a instalar, cero o N
            'requiere: respetar la regla de que un TipoFuncion = 5 ==> "Es un apoyo existente que no permite que se cambie su estado.
            Dim seleccionApoyo As Boolean = False
            Dim eleccionApoyo As Thread
            Dim retornoComprobacion As String = ""
            '
            'ASIGNACION DE DATOS A ELEMENTOS DE CONTROL VISUAL Y REFRESCO DE INFORMACION
            FControladorMDI.VisibilidadProgresoBarraEstado(True)
            FControladorMDI.Refresh()
            '
            'PONGO EN MARCHA LA VENTANA QUE MUESTRA LA ACTUALIZACION DEL PROGRESO DE SELECCION DE APOYOS ELEGIDOS
            apoyoEnEleccion = 0
            eleccionApoyo = New Thread(AddressOf EsperaDuranteEleccion)
            ' Under Mono, GDI+ (libgdiplus) drawing from two UI threads at once corrupts its font memory and the
            ' program dies: there this progress window is not shown and the status bar gives the steps.
            If Type.GetType("Mono.Runtime") Is Nothing Then eleccionApoyo.Start()
            '
            'realizo la seleccion del apoyo en cada apoyo para la propuesta en curso
            retornoComprobacion = vbNewLine & vbNewLine & "COMPROBACIONES :" & vbNewLine & vbNewLine
            Try
            For Each apoyo As MClases_Genericas.CApoyo In listadoApoyos
                '
                apoyoEnEleccion += 1
                retornoComprobacion &= vbNewLine
                '
                'ACTUALIZO EL PROGRESO DE SELECCION DEL APOYO
                FControladorMDI. _
                    AsignarProgresoBarraProgreso("SELECCIONANDO APOYO " & apoyoEnEleccion & " DE " & listadoApoyos.Count, CInt(100 / (listadoApoyos.Count) * apoyoEnEleccion))
                '
                'aplico el calculo de seleccion 
                If (apoyo.GetPermitirSeleccionarApoyo) Then
                    ' Function index 5 marks an existing pole whose state may not change, so it is
                    ' never reselected.
                    If (apoyo.GetIndexFuncion <> 5) Then
                        '
                        '
                        'SELECCIONO Y DIMENSIONO EL APOYO ELEGIDO QUE SE PRESENTARÁ INICIALMENTE EN LA ALTERNATIVA
                        retornoComprobacion &= ElegirApoyo(apoyo, tipoFundacion4P, tipoOrdenacion, familias, tipoCruceta, seleccionApoyo)
                        '
                        'si ya había alguno elegido anteriormente y no puedo elegir ningun otro apoyo, ya no actualizo el indicador
                        hayAlgunApoyoParaElegir = hayAlgunApoyoParaElegir Or seleccionApoyo
                        '
                    Else
                        retornoComprobacion &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion) & "Existente." & vbNewLine
                        Continue For
                    End If
                Else
                    retornoComprobacion &= String.Format("Apoyo {0} == > ", apoyo.GetDenominacion)
                    ' An already selected pole gets its message with no line break and is left
                    ' unchanged.
                    If (apoyo.GetHayApoyoSeleccionado) Then
                        retornoComprobacion &= String.Format("No será modificado {0}", apoyo.GetDenominacionApoyoSeleccionado)
                        Continue For
                    End If
                    retornoComprobacion &= vbNewLine
                End If
            Next
            Finally
                'ASEGURO EL FIN DE LA ESPERA AUNQUE LA SELECCION SE INTERRUMPA
                apoyoEnEleccion = listadoApoyos.Count
            End Try
            '
            'OCULTO LOS ÍTEMS DE PROGRESO DE LA BARRA DE ESTADO GLOBAL DE LA APLICACIÓN
            FControladorMDI.VisibilidadProgresoBarraEstado(False)
            '
            Return retornoComprobacion
            '
        End Function

        ''' <summary>
        ''' Uses the global pole list, not listadoApoyos.
        ''' </summary>
        Public Sub GuardarDatosTrasApoyosSeleccionados()
            'FECHA: 13-06-2017
            'OBJETIVO: Almacenar en una variable auxiliar aquellos datos correspondientes al apoyo elegido y presentado. Ya que algunos de ellos van a sufrir modificaciones en los calculos y, si el usuario realiza alguna prueba, para volver al estado inicial habria que recuperarlos.
            'REQUIERE: tener acceso a los datos memorizados en los XML's
            Dim apActual As CApoyo = Nothing
            Dim apPrevio As CApoyo = Nothing
            Dim tuplaApoyoInicial As DataRow = Nothing
            '
            For i As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                apActual = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                With apActual
                    '
                    If (.GetHayApoyoSeleccionado) Then
                        ' Takes the row at the stored selection index of the pole's own candidate
                        ' table.
                        tuplaApoyoInicial = .GetDataTableApoyosSeleccionados.AsEnumerable(.GetIndexApoyoSeleccionado)

                        'GUARDO EL APOYO INICIALMENTE ELEGIDO PARA VOLVER AL ESTADO INICIAL TRAS LA ORDENACION 
                        .SetA(tuplaApoyoInicial("a"))
                        .SetB(tuplaApoyoInicial("b"))
                        .SetC(tuplaApoyoInicial("c"))
                        .SetG(tuplaApoyoInicial("g"))
                        .SetH(tuplaApoyoInicial("h"))
                        ' Height is ground-to-crossarm height minus the maximum suspension length,
                        ' e.g. 12.5 - 1.2 = 11.3.
                        .SetAltura((tuplaApoyoInicial("altura suelo_cruceta") - .GetLSuspMaxima), True)
                        .SetAnchoCabeza(tuplaApoyoInicial("Aposte"))

                        ' Cable points depend on the dimensions just set, so they are recomputed
                        ' afterwards.
                        .ActualizarCoordenadasPuntosCables()

                    End If
                    '
                    If (apPrevio IsNot Nothing) Then
                        ' The left catenary's height difference is the previous pole's second node
                        ' Z minus this pole's, e.g. 105 - 100 = 5. This relies on the list being
                        ' in line order. The first pole has no previous pole and keeps its value.
                        .GetCatenariaIZQ.SetDesnivel(apPrevio.GetSegundoNodo.GetZ - .GetSegundoNodo.GetZ)
                    End If
                    '
                    apPrevio = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                    '
                End With
            Next

        End Sub

        Public Sub RestaurarDatosTemporalesTrasCancelarApoyoSeleccionados(ByRef dataTablesApoyos() As DataTable, ByRef indexApoyosSeleccionados() As Integer, ByRef datosTemporalesApoyoElegido() As CDatosTemporalesApoyoElegido, ByRef distMinFases() As Double, ByRef altura() As Double, ByRef alturaUtilInicialApoyosElegidos() As Double)
            'FECHA: 13-06-2017
            'OBJETIVO: Recuperar los datos memorizados previos al cálculo de los apoyos definitivamente elegidos y presentados
            Dim apActual As CApoyo = Nothing
            '
            For i As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                ' Every array is read at the list position, so each needs at least as many entries
                ' as the list, in the same order as when saved.
                apActual = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                With apActual
                    'RECUPERACION DE DATOS INICIALES DEL APOYO PARA RESTABLECER LOS CALCULOS
                    .SetDataTableApoyosSeleccionados(dataTablesApoyos(i))
                    .SetIndexApoyoSeleccionado(indexApoyosSeleccionados(i))
                    .SetDatosTemporalesApoyoElegido(datosTemporalesApoyoElegido(i))
                    .SetDistMinFases(distMinFases(i))
                    .SetAltura(altura(i), False)
                    .SetAlturaUtilInicialApoyoElegido(alturaUtilInicialApoyosElegidos(i))
                End With
            Next
            '
        End Sub

#End Region

    End Class

End Module
