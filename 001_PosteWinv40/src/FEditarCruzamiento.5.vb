Option Compare Text

Imports System.Math
Imports MPlanta
Imports MGeneral
Imports MGeometria
Imports MTramo
Imports MCatenaria
Imports MEscrituraFicherosExternos
Imports MClases_Genericas

Partial Public Class FEditarCruzamiento
    Inherits Form

#Region "Eventos"

    Private Sub FEditCruzamiento_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        VaciarDataSet()
        EliminarEventosNoNecesarios()

        'Si se editó el cruzamiento, comprobamos las distancias de las catenarias al suelo
        'en los apoyos afectados por el cruzamiento.
        If esCasoEdicionCruzamiento AndAlso actualizarGUITrasSalir Then
            FControladorMDI.VerificarNumVentanasAbiertas()

            Dim indApoyoLateralMin As Integer
            Dim indApoyoLateralMax As Integer
            Dim indApoyoLateralMaxFinal As Integer
            ' The lookup returns support indices through its last two arguments for the crossing's
            ' origin distance.
            FPlanos.GetPerfil.ObtenerPosicionApoyosLaterales(cruzamiento.GetDistanciaPuntoOrigen, indApoyoLateralMin, indApoyoLateralMax)

            Dim tipoCruz = cruzamiento.GetTipoCruzamiento()

            ' Only these six types use the crossing width along the route to widen the range of
            ' supports.
            If tipoCruz = TiposCruzamiento.VIALES_AUTOPISTA OrElse tipoCruz = TiposCruzamiento.SENDAS_CANADAS _
                    OrElse tipoCruz = TiposCruzamiento.FERROCARRIL_NO_ELECTRIFICADO _
                    OrElse tipoCruz = TiposCruzamiento.FERROCARRIL_ELECTRIFICADO OrElse tipoCruz = TiposCruzamiento.EDIFICIO _
                    OrElse tipoCruz = TiposCruzamiento.CAUCE_PUBLICO Then

                ' Only wide crossings take a second lookup, at origin distance plus crossing
                ' width, to find the support past the far edge. Its first output overwrites
                ' indApoyoLateralMax from the call above, and only indApoyoLateralMaxFinal is used
                ' as the loop's upper bound.
                FPlanos.GetPerfil.ObtenerPosicionApoyosLaterales(cruzamiento.GetDistanciaPuntoOrigen + cruzamiento.GetAnchuraCruzEntrazado, indApoyoLateralMax, indApoyoLateralMaxFinal)

                ' Every support from the first index found at the start of the crossing to the
                ' last one found past its far edge is rechecked, both ends included.
                For nApoyo = indApoyoLateralMin To indApoyoLateralMaxFinal
                    FPlanos.GetPerfil.ComprobarDistanciasCatenariasSueloEnApoyo(nApoyo, True)
                Next nApoyo
            Else
                ' Other crossing types are treated as a single position, so only the first index
                ' returned by the lookup is rechecked.
                FPlanos.GetPerfil.ComprobarDistanciasCatenariasSueloEnApoyo(indApoyoLateralMin, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Detaches the TextChanged and CheckedChanged handlers of the type panels. Removing a handler
    ''' that was never attached has no effect.
    ''' </summary>
    Private Sub EliminarEventosNoNecesarios()
        'Eliminamos los eventos asignados de panel tipo

        'Anchuras borders
        RemoveHandler CBAnchuraCarretera.CheckedChanged, AddressOf CBAnchura_CheckedChanged
        RemoveHandler CBAnchuraCanada.CheckedChanged, AddressOf CBAnchura_CheckedChanged
        RemoveHandler CBAnchuraRio.CheckedChanged, AddressOf CBAnchura_CheckedChanged
        RemoveHandler CBAnchuraFerroElectrificado.CheckedChanged, AddressOf CBAnchura_CheckedChanged
        RemoveHandler CBAnchuraFerroNOElectrificado.CheckedChanged, AddressOf CBAnchura_CheckedChanged

        'Distancia origen traza
        RemoveHandler TBDistOrigen.TextChanged, AddressOf CampoModificado

        'dh
        RemoveHandler TBDistMinHor.TextChanged, AddressOf CampoModificado

        'dv
        RemoveHandler TBdistMinVert.TextChanged, AddressOf CampoModificado

        'wcrre1
        RemoveHandler TBAnchuraCarretera.TextChanged, AddressOf CampoModificado

        'wcmin
        RemoveHandler TBAnchuraCanada.TextChanged, AddressOf CampoModificado

        'War
        RemoveHandler TBAnchuraEdificioEnTrazado.TextChanged, AddressOf CampoModificado

        'Hk
        RemoveHandler TBAlturaMaximaBajoLineaEdificio.TextChanged, AddressOf CampoModificado

        'wreo
        RemoveHandler TBAnchuraRio.TextChanged, AddressOf CampoModificado

        'Hf1
        RemoveHandler TBAlturaMaxFerroElectrificado.TextChanged, AddressOf CampoModificado

        'wf2
        RemoveHandler TBAnchuraFerroNOElectrificado.TextChanged, AddressOf CampoModificado

        'wf1
        RemoveHandler TBAnchuraFerroElectrificado.TextChanged, AddressOf CampoModificado

        ' sc
        RemoveHandler TBMaximaSepconductorEjeApoyoLinElect.TextChanged, AddressOf CampoModificado

        ' hmin
        RemoveHandler TBAlturaMinimaExistLinElect.TextChanged, AddressOf CampoModificado

        ' Hv1
        RemoveHandler TBAlturaMaximaExistenteLinElect.TextChanged, AddressOf CampoModificado

        ' Hv2
        RemoveHandler TBSeparacionEjeCableTierraLinElect.TextChanged, AddressOf CampoModificado

        'd1
        RemoveHandler TBDistMinVertHiloTierraLinElecMayLinElect.TextChanged, AddressOf CampoModificado

        ' hmin
        RemoveHandler TBAlturaMinTeleferico.TextChanged, AddressOf CampoModificado

        ' Hv1
        RemoveHandler TBAlturaMaxTeleferico.TextChanged, AddressOf CampoModificado

        ' hmin
        RemoveHandler TBAlturaMinLinTelecomunicacion.TextChanged, AddressOf CampoModificado

        ' Hv1
        RemoveHandler TBAlturaMaxLinTelecomunicacion.TextChanged, AddressOf CampoModificado

        'Cruzamiento genérico
        RemoveHandler TBAnchuraEnTrazadoCruzGen.TextChanged, AddressOf CampoModificado
        RemoveHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado
        RemoveHandler TBPrimerPuntoCruzGen.TextChanged, AddressOf CampoModificado

        ' Set only here, after every handler has been removed.
        handlerEliminados = True

    End Sub

    ''' <summary>
    ''' The grid reuses its editing control from cell to cell, so each handler is removed before it
    ''' is added. Without the removal the control would gain one more copy on every edit and run it
    ''' several times per key.
    ''' </summary>
    Private Sub EditandoControlDelNodoBorder(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGVBorder1.EditingControlShowing, DGVBorder2.EditingControlShowing
        'Para los cambios de valores en la rejilla. Quitamos handlers y añadimos los handlers
        'necesarios.
        RemoveHandler e.Control.KeyUp, AddressOf ActualizarTrasModificarEnDGV
        AddHandler e.Control.KeyUp, AddressOf ActualizarTrasModificarEnDGV
        'Comprobacion validez distOrigen.
        RemoveHandler e.Control.Leave, AddressOf ValidarNumerico
        AddHandler e.Control.Leave, AddressOf ValidarNumerico

        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracter
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracter

    End Sub

    ''' <summary>
    ''' Returns True at the first row whose X or Y cell holds DBNull. An empty grid gives False, and
    ''' only the first two columns are checked.
    ''' </summary>
    Private Function ExistenTuplasVacias(ByRef dgv As DataGridView) As Boolean
        '***********Declaración de variables***********
        Dim indiceFila = 0
        Dim existenCasillasVacias As Boolean
        '**********************************************
        existenCasillasVacias = False

        Do While ((Not existenCasillasVacias) And (indiceFila < dgv.RowCount))
            Dim hayNoNumerico As Boolean = (IsDBNull(dgv.Rows(indiceFila).Cells(0).Value)) Or (IsDBNull(dgv.Rows(indiceFila).Cells(1).Value))
            If hayNoNumerico Then
                existenCasillasVacias = True
            Else
                indiceFila = indiceFila + 1
            End If

        Loop

        Return existenCasillasVacias

    End Function

    Private Sub InsertarNodo1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BInsertarNodoBorder1.Click
        'Comprobamos que no hay ninguna tupla vacía.
        If Not ExistenTuplasVacias(DGVBorder1) Then
            'Botón que controla el foco actual
            Dim ctrlThatHadFocus As Control = Me.ActiveControl

            DGVBorder1.Focus()

            If Not hayValoresCeldasIncorrectas Then
                'Si al insertar un nodo, no hubiese ninguna celda con algún dato no valido,
                'que hiciese saltar el estado de HayValoresIncorrectos a True, insertamos un nodo

                DSBorder1.Tables(0).Rows.Add()

                ' A new DataRow holds DBNull in both columns. Writing 0 keeps ExistenTuplasVacias
                ' from blocking the next insertion.
                DGVBorder1.Rows(DGVBorder1.RowCount - 1).Cells(0).Value = 0
                DGVBorder1.Rows(DGVBorder1.RowCount - 1).Cells(1).Value = 0
                DGVBorder1.Rows(DGVBorder1.RowCount - 1).Cells(0).Selected = True

                'Para poder eliminar el nodo, ya que lo hemos insertado, activamos el boton
                'revelante.
                BEliminarNodoBorder1.Enabled = True

            Else
                'Por el contrario, si tenemos alguna de las celdas de las tuplas con un dato 
                'que no puede convertirse en Doble, no queremos que se añadan más nodos,
                'hasta que el usuario los corriga, para ello, no insertamos.

                'No hacemos nada.

            End If

        End If

    End Sub

    Private Sub InsertarNodo2(ByVal sender As Object, ByVal e As System.EventArgs) Handles BInsertarNodoBorder2.Click
        'Comprobamos que no hay ninguna tupla vacía.
        If Not ExistenTuplasVacias(DGVBorder2) Then
            'Botón que controla el foco actual
            Dim ctrlThatHadFocus As Control = Me.ActiveControl

            DGVBorder2.Focus()

            If Not hayValoresCeldasIncorrectas Then
                'Si al insertar un nodo, no hubiese ninguna celda con algún dato no valido,
                'que hiciese saltar el estado de HayValoresIncorrectos a True, insertamos un nodo

                DSBorder2.Tables(0).Rows.Add()

                ' A new DataRow holds DBNull in both columns. Writing 0 keeps ExistenTuplasVacias
                ' from blocking the next insertion.
                DGVBorder2.Rows(DGVBorder2.RowCount - 1).Cells(0).Value = 0
                DGVBorder2.Rows(DGVBorder2.RowCount - 1).Cells(1).Value = 0
                DGVBorder2.Rows(DGVBorder2.RowCount - 1).Cells(0).Selected = True

                'Para poder eliminar el nodo, ya que lo hemos insertado, activamos el boton
                'revelante.
                BEliminarNodoBorder2.Enabled = True

            Else
                'Por el contrario, si tenemos alguna de las celdas de las tuplas con un dato 
                'que no puede convertirse en Doble, no queremos que se añadan más nodos,
                'hasta que el usuario los corriga, para ello, no insertamos.

                'No hacemos nada.

            End If

        End If

    End Sub

    Private Sub AgregarNodo1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAgregarNodoBorder1.Click
        'el InciceTupla es para modificar dónde se inserta un nodo.
        Dim indiceTupla As Integer = 0

        'Si existen tuplas con celdas vacías no dejamos que sigue modificando/insertado nodos hasta que acabe de introducir 
        'todas las coordenadas.
        If Not ExistenTuplasVacias(DGVBorder1) Then
            'Botón que controla el foco actual
            Dim ctrlThatHadFocus As Control = Me.ActiveControl

            ' Moving focus to BAceptar takes it off an open editing control, whose Leave handler
            ' ValidarNumerico then runs before hayValoresCeldasIncorrectas is read below.
            BAceptar.Focus()

            If Not hayValoresCeldasIncorrectas Then
                'Si al insertar un nodo, no hubiese ninguna celda con algún dato no valido,
                'que hiciese saltar el estado de HayValoresIncorrectos a True, insertamos un nodo

                'Para evitar el error index out of range (ya que RowCount empieza en 1 y Rows en 0) ponemos la condicion que hay 
                'al menos una fila para el index tupla.
                If DGVBorder1.Rows.Count > 0 Then
                    ' The new node goes right after the current row. With the cursor on row 2 it
                    ' is inserted at index 3 and the later rows move down one place; with an empty
                    ' grid it goes at index 0.
                    indiceTupla = DGVBorder1.CurrentRow.Index + 1
                End If

                ' The grid rows must stay in the table's order, because the lines below address
                ' the new grid row by the same index used for the table. Sorting the grid would
                ' put the zeros into another row.
                DSBorder1.Tables(0).Rows.InsertAt(DSBorder1.Tables(0).NewRow(), indiceTupla)
                DGVBorder1.Rows(indiceTupla).Cells(0).Value = 0
                DGVBorder1.Rows(indiceTupla).Cells(1).Value = 0
                'Indico que la nueva tupla está seleccionada. Ya que de esta forma, DGVNodos.CurrentRow.Index, me da
                'como índice el de la nueva tupla. Permitiéndome su inserción correcta.
                DGVBorder1.Rows(indiceTupla).Cells(0).Selected = True
            Else
                'Por el contrario, si tenemos alguna de las celdas de las tuplas con un dato 
                'que no puede convertirse en Doble, no queremos que se añadan más nodos,
                'hasta que el usuario los corriga, para ello, no insertamos.

                'No hacemos nada.

            End If

        End If

    End Sub

    Private Sub AgregarNodo2(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAgregarNodoBorder2.Click
        'el InciceTupla es para modificar dónde se inserta un nodo.
        Dim indiceTupla As Integer = 0

        'Si existen tuplas con celdas vacías no dejamos que sigue modificando/insertado nodos hasta que acabe de introducir 
        'todas las coordenadas.
        If Not ExistenTuplasVacias(DGVBorder2) Then
            'Botón que controla el foco actual
            Dim ctrlThatHadFocus As Control = Me.ActiveControl

            ' Moving focus to BAceptar takes it off an open editing control, whose Leave handler
            ' ValidarNumerico then runs before hayValoresCeldasIncorrectas is read below.
            BAceptar.Focus()

            If Not hayValoresCeldasIncorrectas Then
                'Si al insertar un nodo, no hubiese ninguna celda con algún dato no valido,
                'que hiciese saltar el estado de HayValoresIncorrectos a True, insertamos un nodo

                'Para evitar el error index out of range (ya que RowCount empieza en 1 y Rows en 0) ponemos la condicion que hay 
                'al menos una fila para el index tupla.
                If DGVBorder2.Rows.Count > 0 Then
                    indiceTupla = DGVBorder2.CurrentRow.Index + 1
                End If

                ' The grid rows must stay in the table's order, because the lines below address
                ' the new grid row by the same index used for the table.
                DSBorder2.Tables(0).Rows.InsertAt(DSBorder2.Tables(0).NewRow(), indiceTupla)
                DGVBorder2.Rows(indiceTupla).Cells(0).Value = 0
                DGVBorder2.Rows(indiceTupla).Cells(1).Value = 0
                'Indico que la nueva tupla está seleccionada. Ya que de esta forma, DGVNodos.CurrentRow.Index, me da
                'como índice el de la nueva tupla. Permitiéndome su inserción correcta.
                DGVBorder2.Rows(indiceTupla).Cells(0).Selected = True
            Else
                'Por el contrario, si tenemos alguna de las celdas de las tuplas con un dato 
                'que no puede convertirse en Doble, no queremos que se añadan más nodos,
                'hasta que el usuario los corriga, para ello, no insertamos.

                'No hacemos nada.

            End If

        End If

    End Sub

#End Region

#Region "Manejo de Datos"

    Private Sub ActualizarBorder2Automatico()
        'Actualizamos el border numero 2 automáticamente cuando cambia la anchura del cruzamiento.
        If Not (TBAnchuraCruz Is Nothing) AndAlso IsNumeric(TBAnchuraCruz.Text) Then
            'Si hay puntos en el border 1
            If DSBorder1.Tables(0).Rows.Count > 1 Then
                'Calculamos una línea paralela con la misma anchura que la selccionada creando una nueva rejilla estandar
                'con los datos del segundo border.
                Dim listaNodosSec2 As List(Of CPunto)
                ' The width is passed as a signed offset, so the retry below uses the negated
                ' value to place border 2 on the other side of border 1. If this call gives
                ' Nothing, border 2 keeps its old nodes.
                listaNodosSec2 = FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(ObtenerNodosBorderEnLista(DSBorder1), CDbl(TBAnchuraCruz.Text))

                'Si no se han detectado nodos exteriores con el anterior incremento.
                'calculamos una paralela por el otro sentido. Para una linea en el trazado, por ej.
                If Not (listaNodosSec2 Is Nothing) Then
                    ' Border 2 is replaced rather than appended to, so old nodes never mix with
                    ' the new parallel.
                    DSBorder2.Tables(0).Rows.Clear()
                    For Each nodo In listaNodosSec2
                        DSBorder2.Tables(0).Rows.Add(nodo.GetX(), nodo.GetY())
                    Next

                    'Al actualizar los datos de la rejilla hay que actualizar el distOrigen e incremento angular.
                    If Not CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorder2) Then
                        'Calculamos una línea paralela con la misma anchura que la selccionada pero hacia la izquierda.
                        listaNodosSec2 = FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(ObtenerNodosBorderEnLista(DSBorder1), -CDbl(TBAnchuraCruz.Text))

                        ' The opposite side is tried only when the first parallel was built but
                        ' CalcularDistanciaAlPuntoOrigenYAngulo returned False for it.
                        If Not (listaNodosSec2 Is Nothing) Then
                            DSBorder2.Tables(0).Rows.Clear()
                            For Each nodo In listaNodosSec2
                                DSBorder2.Tables(0).Rows.Add(nodo.GetX(), nodo.GetY())
                            Next

                            'Por lo tanto, actualizamos la anchura asumiendo signo negativo.
                            CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorder2)
                        End If

                    End If

                End If

            End If

        End If

        'Comprobamos si hay errores en la rejilla
        ComprobarErroresEnDGV()

    End Sub

    ''' <summary>
    ''' The Static panelTipo keeps the panel shown by the previous call, so it can be hidden before
    ''' the new one is shown.
    ''' </summary>
    Private Sub VisibilidadCampos(ByVal tipo As String)
        ' Función que muestra los campos del tipo de cruce elegido en el combobox, ocultando lo demás.

        ' Cargamos la descripción de los campos necesarios según el tipo de cruzamiento. Ocultamos los demás.
        Static panelTipo As Panel

        If Not (panelTipo Is Nothing) Then
            panelTipo.Visible = False
        End If

        Select Case tipo

            Case TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE
                panelTipo = PanelLinElectricas

            Case TiposCruzamiento.LINEA_TELECOMUNICACION
                panelTipo = PanelLinTelecomunicacion

            Case TiposCruzamiento.VIALES_AUTOPISTA
                panelTipo = PanelCarretera

            Case TiposCruzamiento.SENDAS_CANADAS
                panelTipo = PanelCanada

            Case TiposCruzamiento.FERROCARRIL_NO_ELECTRIFICADO
                panelTipo = PanelFerroNoElectrificado

            Case TiposCruzamiento.FERROCARRIL_ELECTRIFICADO
                panelTipo = PanelFerroElectrificado

            Case TiposCruzamiento.TELEFERICO
                panelTipo = PanelTelefericos

            Case TiposCruzamiento.EDIFICIO
                panelTipo = PanelEdificio

            Case TiposCruzamiento.CAUCE_PUBLICO
                panelTipo = PanelRio

            Case TiposCruzamiento.GENERICO

                panelTipo = PanelCruzGenerico

        End Select

        If tipo = 9 Then
            ' The controls keep their state between calls, so every branch sets both the
            ' parallel-line option and the right-hand panel.
            RBLinea.Enabled = False
            BLineas.Enabled = False

            'Hacemos visible la parte del panel derecho.
            PanelContenidoDerCruzGen.BringToFront()
        ElseIf tipo = 7 Then
            RBLinea.Enabled = False
            BLineas.Enabled = False

            'Hacemos visible la parte del panel derecho.
            PanelContenidoDer.BringToFront()
        Else
            RBLinea.Enabled = True
            BLineas.Enabled = True

            'Hacemos visible la parte del panel derecho.
            PanelContenidoDer.BringToFront()
        End If

        ' On the first call tipo must match one of the cases, or panelTipo is still Nothing here.
        ' On later calls an unmatched tipo shows again the panel hidden above.
        panelTipo.Visible = True

        ' Para los cambios de valores en los cuadros de texto
        If esPrimeraVez Then
            'Distinguimos, si estamos editando para reposicionar los paneles y tamaño inicial de
            'mostrar panel linea electrica
            alturaPanelLinElectricaInicial = PanelLinElectricas.Height
        End If

        'Comprobamos inicialmente si son visibles los campos a modificar según el tipo de cruzamiento seleccionado al cargar el cruzamiento.
        If Not IsNothing(panelTipo) Then
            'Para el caso de Lineas electricas existentes.
            If CBTiposCruzamiento.SelectedIndex = 0 Then
                ' SelectedIndex 0 is handled as the existing-line case. On the first call its
                ' initial height has already been stored above before this runs.
                CalcularAlturaYVisibilidadCamposLinElectrica()
            Else
                'Ajustamos el panel de distancias mínimas debajo del panel del tipo.
                PanelDistanciasMinimas.Top = panelTipo.Top + panelTipo.Height
            End If
        End If


    End Sub

    Private Sub SeleccionarPolilinea1EnPlanta(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeleccionarPolilinea1.Click
        'Guardamos puntero al datatable que hay entidadSeleccionada en la planta.
        'Se actualizará en la falta aunque la ventana no sea visible.
        dataTableEntidadSeleccionadaEnPlanta = DSBorder1.Tables(0)

        'Preparo las condiciones para seleccionar polilinea
        If CBTiposCruzamiento.SelectedIndex = 0 OrElse CBTiposCruzamiento.SelectedIndex = 1 OrElse
            CBTiposCruzamiento.SelectedIndex = TiposCruzamiento.TELEFERICO OrElse CBTiposCruzamiento.SelectedIndex = TiposCruzamiento.EDIFICIO Then
            ' SelectedIndex is compared both with raw indices and with TiposCruzamiento values, so
            ' the combo's item order must match the enumeration. Line types, cable cars and
            ' buildings may be picked anywhere from 0 to longitudPlanta; other types keep border 1
            ' below valorMaximoDistOrigen.
            FControladorMDI.PrepararCondicionesSeleccionarEntidadEnPlanta(CBTiposCruzamiento.SelectedIndex, 0, longitudPlanta)

        Else
            FControladorMDI.PrepararCondicionesSeleccionarEntidadEnPlanta(CBTiposCruzamiento.SelectedIndex, 0, valorMaximoDistOrigen)
        End If

    End Sub

    Private Sub SeleccionarPolilinea2EnPlanta(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeleccionarPolilinea2.Click
        'Guardamos puntero al datatable que hay entidadSeleccionada en la planta.
        'Se actualizará en la falta aunque la ventana no sea visible.
        dataTableEntidadSeleccionadaEnPlanta = DSBorder2.Tables(0)

        'Caso cruzamiento tipo edificio, lineas
        If CBTiposCruzamiento.SelectedIndex = 0 Or CBTiposCruzamiento.SelectedIndex = 1 OrElse
            CBTiposCruzamiento.SelectedIndex = TiposCruzamiento.TELEFERICO OrElse CBTiposCruzamiento.SelectedIndex = TiposCruzamiento.EDIFICIO Then
            FControladorMDI.PrepararCondicionesSeleccionarEntidadEnPlanta(CBTiposCruzamiento.SelectedIndex, 0, longitudPlanta)
        Else
            ' Border 2 of other types is bounded from valorMinimoDistOrigen to longitudPlanta, the
            ' same range ComprobarErroresEnDGV enforces.
            FControladorMDI.PrepararCondicionesSeleccionarEntidadEnPlanta(CBTiposCruzamiento.SelectedIndex, valorMinimoDistOrigen, longitudPlanta)
        End If

    End Sub

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        'GuardarYCerrar
        If (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_TELECOMUNICACION) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.TELEFERICO) Then
            GuardarYCerrar()
        Else
            ' Only line-type crossings compare dh with dv. With dh 3 and dv 5 the user is warned
            ' and may still save.
            If CDbl(TBDistMinHor.Text) < CDbl(TBdistMinVert.Text) Then
                If MsgBox("Recomendamos que dh sea como mínimo a dv. " &
                           "¿ Deseas continuar ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                    GuardarYCerrar()
                End If
            Else
                GuardarYCerrar()
            End If
        End If

    End Sub

    Private Sub GuardarYCerrar()
        GuardarDatosCruzamiento()
        'Si se editó el cruzamiento, en el que antes el punto de ubicación se referenciaba,
        'para actualizar sus coordenadas UTMs.
        If esCasoEdicionCruzamiento AndAlso actualizarGUITrasSalir Then
            FPlanos.ActualizarCruzamientoEnGUI(cruzamiento)
        Else
            FEditarCruzamientos.GuardarCruzamiento(cruzamiento, esCasoEdicionCruzamiento)
        End If
        ' Closing raises FormClosed, which reads the distance and width stored in cruzamiento to
        ' pick the supports to recheck. GuardarDatosCruzamiento must therefore run before this.
        Me.Close()

    End Sub

    Private Sub ActualizarBordersLinea()

        'Caso special de inserción de paralelas a la linea electrica en planta a distOrigen y angulo especificados.
        'Para este cruzamiento no hay border 2
        Dim listaNodosSec2 As List(Of CPunto) = FPlanos.GetPlanta.CalcularNodosLineaCruz(CDbl(TBDistOrigen.Text), CDbl(FAnguloLinea.TBAngulo.Text))

        If Not (listaNodosSec2 Is Nothing) Then
            ' DataSet.Clear empties every table in DSBorder1, not just the first.
            DSBorder1.Clear()
            ' The list must hold at least two points, and only the first two become border 1.
            DSBorder1.Tables(0).Rows.Add(listaNodosSec2(0).GetX(), listaNodosSec2(0).GetY())
            DSBorder1.Tables(0).Rows.Add(listaNodosSec2(1).GetX(), listaNodosSec2(1).GetY())

            'Comprobamos que DistOrigen es el valor más pequeño.
            CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorder1)

            'Como considero esto un caso independiente, no paso por 
            If (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE) And
                (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_TELECOMUNICACION) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.TELEFERICO) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.EDIFICIO) Then
                ' For types with a second border, border 2 is rebuilt as a parallel at the
                ' crossing width. The four types excluded here have no border 2, so only the
                ' errors are rechecked.
                ActualizarBorder2Automatico()
            Else
                ComprobarErroresEnDGV()
            End If

        End If

    End Sub

    Private Sub BInsertarLineasParalelas_Click(sender As System.Object, e As System.EventArgs) Handles BLineas.Click
        'Se crean las 2 líneas paralelas según el valor del ángulo. Ignoramos sentido 
        'porque es transitorio.
        If FAnguloLinea.ShowDialog(FAnguloLinea.TBAngulo.Text) = Windows.Forms.DialogResult.OK Then
            ActualizarBordersLinea()
        End If


    End Sub

    ''' <summary>
    ''' Divides the plan width by the sine of the angle: a sine of 0.5 turns a width of 10 into 20,
    ''' and a sine of -0.5 turns it into -20, so the sign follows both inputs. When the sine rounds
    ''' to zero at four decimals, w is returned unchanged instead of being divided by it.
    ''' </summary>
    Private Function CalcularDistanciaAnchuraPerfil(ByVal w As Double, ByVal angulo As Double) As Double
        ' Función que calcula la distancia de una anchura de un cruzamiento por un ángulo
        ' El ángulo será el formado por la planta y el cruzamiento.
        ' Si se mide la anchura del cruzamiento en la planta, se calcula W_real = W_planta*sen(angulo).

        'Descriptores de variables :
        '  -w -> Anchura del cruzamiento en planta. Puede ser positiva o negativa. Dependiendo si se mide en el lado
        'de las Xpositivas o negativas.
        '  -angulo -> Angulo formado por el eje x del trazado y el cruzamiento. El cruzamiento puede pasar por
        'encima o por debajo. Dependiendo, será mayor que cero o menor que cero. Pueden ser medidos en grados o rad.

        If Round(Sin(GradosARadianes(angulo, True)), 4) = 0 Then
            Return w
        Else
            Return w / (Sin(GradosARadianes(angulo, True)))
        End If

    End Function

    ''' <summary>
    ''' Names are compared trimmed and case-insensitively. The search stops at the first match, and
    ''' an empty list gives False.
    ''' </summary>
    Private Function VerificarDenominacionExistente()
        'Función que mira que la denominación todavia no exista en planos
        '***********Declaración de variables***********
        Dim contador As Integer = 0
        Dim hayDenominacionIgual As Boolean = False
        '**********************************************

        'Esta función es llamada para comprobar la validez de la denominación.
        'Por otro lado, la aceptación de una denominación identica a la del propio cruzamiento se filtra en el llamante.

        'Ejemplo: cuando el propio existe y seleccionamos más de un cruzamiento. Si mantenemos el mismo nombre si que lo podemos
        'mantener.

        'Bucle iterativo que controla si no estoy insertando una denominación que ya está presente
        'en mis denominaciones.
        Do While Not hayDenominacionIgual And contador < listaDenominacion.Count
            ' Comprobamos si existe
            If Trim(UCase(listaDenominacion(contador))) = Trim(UCase(TBDenominacion.Text)) Then
                hayDenominacionIgual = True
            Else
                contador += 1
            End If
        Loop

        Return hayDenominacionIgual

    End Function

#End Region

#Region "Comprobación de errores"

    ''' <summary>
    ''' Border 1 needs at least two nodes and a distance below valorMaximoDistOrigen, except for
    ''' buildings. Border 2 needs at least two nodes and a distance above valorMinimoDistOrigen.
    ''' Equal values fail both checks, so the two borders never share a distance, and a distance of
    ''' -1 marks a border with no collision with the route.
    ''' </summary>
    Private Sub ComprobarErroresEnDGV()
        ' Generic crossings skip every border check and only have both errors cleared.
        If (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.GENERICO) Then
            '*********Comprobaciones para el border 1              *************
            If DSBorder1.Tables(0).Rows.Count < 2 Then
                'Puede pasar que tomamos como anchura 0, si aun no se ha detectado ninguna anchura correcta. Le puede pasar
                'tambien si aun no hay dos nodos
                ControlErrores.SetError(LDGVBorder1, "El border ha de tener como mínimos dos nodos.")
                'Borramos el valor máximo o minimo, ya que no hay dos nodos
                valorMinimoDistOrigen = 0
                ' With fewer than two nodes the bounds are reset so the other border's range opens
                ' to the whole route: border 1 resets to 0 here, border 2 to longitudPlanta below.
                distOrigenBorder1 = 0
            ElseIf distOrigenBorder1 = -1 Then
                'Comprobamos primero si se ha borrado o no se ha distOrigen.
                ControlErrores.SetError(LDGVBorder1, "No se ha detectado ningún punto de colisión con el trazado de la planta.")
            ElseIf distOrigenBorder1 >= valorMaximoDistOrigen AndAlso Not (CBTiposCruzamiento.SelectedIndex = TiposCruzamiento.EDIFICIO) Then
                ControlErrores.SetError(LDGVBorder1, String.Format("El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). " &
                                                              "Distancia actual de {2} (m).", 0, Round(valorMaximoDistOrigen, 2), Round(distOrigenBorder1, 2)))
            Else
                ControlErrores.SetError(LDGVBorder1, "")
            End If

            'Quietamos para el cruzamiento generico 2 y cruzamineto de 1 linea(ya que no utilizarmemos esta funcion)
            If (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.LINEA_TELECOMUNICACION) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.TELEFERICO) And
            (CBTiposCruzamiento.SelectedIndex <> TiposCruzamiento.EDIFICIO) Then

                '*********Comprobaciones para el border 2              *************
                If DSBorder2.Tables(0).Rows.Count < 2 Then
                    'Puede pasar que tomamos como anchura 0, si aun no se ha detectado ninguna anchura correcta. Le puede pasar
                    'tambien si aun no hay dos nodos
                    ControlErrores.SetError(LDGVBorder2, "El border ha de tener como mínimos dos nodos.")
                    'Borramos el valor máximo o minimo, ya que no hay dos nodos
                    valorMaximoDistOrigen = longitudPlanta
                    distOrigenBorder2 = longitudPlanta
                ElseIf distOrigenBorder2 = -1 Then
                    'Comprobamos primero si se ha borrado o no se ha distOrigen
                    ControlErrores.SetError(LDGVBorder2, "No se ha detectado ningún punto de colisión con el trazado de la planta.")
                ElseIf distOrigenBorder2 <= valorMinimoDistOrigen Then
                    ControlErrores.SetError(LDGVBorder2, String.Format("El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). " &
                                                                       "Distancia actual de {2} (m).", Round(valorMinimoDistOrigen, 2), Round(longitudPlanta, 2), Round(distOrigenBorder2, 2)))
                Else
                    ControlErrores.SetError(LDGVBorder2, "")
                End If
            Else
                ControlErrores.SetError(LDGVBorder2, "")
            End If
        Else
            'Si es generico, quitamos los errores.
            ControlErrores.SetError(LDGVBorder1, "")
            ControlErrores.SetError(LDGVBorder2, "")
        End If

        'De este forma, quitamos los errores.
        HabilitaroNOBotonAceptar()

    End Sub

#End Region

End Class
