Option Compare Text

''' <summary>
''' Formulario pasra elegir los cables de un vano
''' </summary>
''' <remarks></remarks>
Public Class FSeleccionarConductores
#Region "Declaraciones"
    ''' <summary>
    ''' Working copy of the line's conductors. All edits go here until Aceptar.
    ''' </summary>
    Dim listadoConductoresCopia As New List(Of MClases_Genericas.CConductorEnLinea)
    ''' <summary>
    ''' Set whenever conductors are added, removed, moved or edited, and read by the caller through
    ''' GetHayQueCalcularCantones.
    ''' </summary>
    Dim hayQueCalcularCantones As Boolean = False
    Dim esPrimeraVez As Boolean = True
#End Region
#Region "Constructor"
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Under Mono the buttons strip docked at the bottom shrank to its border when it sized itself (its buttons are
        ' anchored to its bottom), so Aceptar and Cancelar were out of sight, and the content panel grew at each
        ' opening until the grid on its right hid the add and remove buttons: there both keep their designed size.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Me.PanelBotones.AutoSize = False
            Me.PanelContenido.AutoSize = False
        End If
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        CargarEstructuras()
    End Sub
    ''' <summary>
    ''' Carga las estructuras que van a ser mostradas en el form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarEstructuras()
        CBTipoConductores.Items.Clear()
        Dim strCadena As String
        For Each strCadena In MConfiguracion.TIPO_CONDUCTOR
            CBTipoConductores.Items.Add(strCadena)
        Next
    End Sub
    ''' <summary>
    ''' Order matters here. The type is set to index 0 before CrearEventos attaches the handler, so
    ''' the handler does not also fire. The available list is then filled explicitly.
    ''' </summary>
    Public Shadows Function ShowDialog()
        hayQueCalcularCantones = False
        ' The catalogue is reloaded on every opening, so catalogue changes show up.
        Me.ConductoresTableAdapter.ObtenerTodasLasTuplasConductores(DBMS_Evravel_DataSet.Conductores)
        ' Items are sorted, so index 0 is the alphabetically first type, not TIPO_CONDUCTOR(0). An
        ' empty TIPO_CONDUCTOR makes this assignment throw.
        CBTipoConductores.SelectedIndex = 0
        ' The dialog works only on clones. Cancel leaves the general list untouched, and it is
        ' overwritten only in BAceptar_Click.
        ClonarListasConductores(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea, listadoConductoresCopia)
        ActualizarConductoresDisponibles()
        CargarListaConductoresEnDGVLinea()
        VerificarBotonesDisponibles()
        CrearEventos()
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' Clona una lista original en una clonada
    ''' </summary>
    ''' <param name="listaOriginal">Lista original</param>
    ''' <param name="listaClonada">Lista clonada NOTA: Debe ser inicializada previamente</param>
    ''' <remarks></remarks>
    Private Sub ClonarListasConductores(ByRef listaOriginal As List(Of MClases_Genericas.CConductorEnLinea), _
                                        ByRef listaClonada As List(Of MClases_Genericas.CConductorEnLinea))
        listaClonada.Clear()
        Dim conductor As MClases_Genericas.CConductorEnLinea
        For Each conductor In listaOriginal
            listaClonada.Add(conductor.Clonar)
        Next
    End Sub
    Private Sub CargarListaConductoresEnDGVLinea()
        DGVConductoresEnLinea.Rows.Clear()
        Dim i As Integer
        Dim conductor As MClases_Genericas.CConductorEnLinea
        For i = 0 To listadoConductoresCopia.Count - 1
            conductor = listadoConductoresCopia(i)
            ' The hidden fourth column, PosicionAnterior, stores each conductor's index at load
            ' time. ActualizarPosicionConductor uses it on accept to map old positions to new
            ' rows.
            DGVConductoresEnLinea.Rows.Add(conductor.GetNombre, conductor.GetNombreUNE, conductor.GetNumeroReferencia, i)
        Next
        DGVConductoresEnLinea.Select()
        VerificarBotonesEnLinea()
    End Sub
    ''' <summary>
    ''' Crea los eventos necesarios
    ''' </summary>
    ''' <remarks></remarks>
    Sub CrearEventos()
        AddHandler CBTipoConductores.SelectedIndexChanged, AddressOf CBTipoConductores_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Elimina los eventos necesarios
    ''' </summary>
    ''' <remarks></remarks>
    Sub EliminarEventos()
        RemoveHandler CBTipoConductores.SelectedIndexChanged, AddressOf CBTipoConductores_SelectedIndexChanged
    End Sub
#End Region

#Region "DGV Disponibles"
    ''' <summary>
    ''' Evento que se produce al cambiar el tipo de conductor seleccionado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CBTipoConductores_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ActualizarConductoresDisponibles()
        VerificarBotonesDisponibles()
    End Sub
    ''' <summary>
    ''' Actualiza el DGV de conductores disponibles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarConductoresDisponibles()
        DGVConductoresDisponibles.Rows.Clear()
        Dim fila As DataRow
        '|---------------- Tabla Conductores -----------------------
        For Each fila In DBMS_Evravel_DataSet.Tables("Conductores").Select(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(3) & "='" & CBTipoConductores.SelectedItem.ToString & "'", MConfiguracion.TABLA_CONDUCTORES_CAMPOS(3) & " ASC")
            DGVConductoresDisponibles.Rows.Add(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(1)), fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(2)))
        Next
    End Sub
    ''' <summary>
    ''' Verifica la visualizacion de los botones sobre el DGV de conductores en línea
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerificarBotonesEnLinea()
        If DGVConductoresEnLinea.Rows.Count > 0 Then
            BEliminarConductorDeLinea.Enabled = True
            BEditCondEnLinea.Enabled = True
            ' Without a current row there is nothing to move, so Up and Down stay off.
            If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
                If DGVConductoresEnLinea.CurrentRow.Index > 0 Then
                    BSubirCondEnLinea.Enabled = True
                Else
                    BSubirCondEnLinea.Enabled = False
                End If
                If DGVConductoresEnLinea.CurrentRow.Index < DGVConductoresEnLinea.Rows.Count - 1 Then
                    BBajarCondEnLinea.Enabled = True
                Else
                    BBajarCondEnLinea.Enabled = False
                End If
            Else
                BSubirCondEnLinea.Enabled = False
                BBajarCondEnLinea.Enabled = False
            End If
        Else
            BEliminarConductorDeLinea.Enabled = False
            BEditCondEnLinea.Enabled = False
            BSubirCondEnLinea.Enabled = False
            BBajarCondEnLinea.Enabled = False
        End If
    End Sub
    Public Function GetHayQueCalcularCantones() As Boolean
        Return hayQueCalcularCantones
    End Function
    ''' <summary>
    ''' Verifica la visualizacion de los botones sobre el DGV de conductores disponibles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerificarBotonesDisponibles()
        ' Add and Edit need at least one catalogue row of the selected type.
        If DGVConductoresDisponibles.Rows.Count > 0 Then
            BAnadirConductorALinea.Enabled = True
            BEditCondDisponible.Enabled = True
        Else
            BAnadirConductorALinea.Enabled = False
            BEditCondDisponible.Enabled = False
        End If
    End Sub

#End Region
#Region "Eventos Botones"
    ''' <summary>
    ''' Evento click en el botón añadir de conductores disponibles
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BAnadirCond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnadirConductorALinea.Click
        If DGVConductoresDisponibles.CurrentRow IsNot Nothing Then
            Dim conductorElegido As MClases_Genericas.CConductorEnLinea
            ' Cells(0) holds the name. A new conductor object is built from the catalogue row on
            ' every add.
            conductorElegido = ObtenerConductor(DGVConductoresDisponibles.CurrentRow.Cells(0).Value)
            If conductorElegido IsNot Nothing Then
                If FPropiedadesConductorSeleccionado.ShowDialog(conductorElegido, True) = Windows.Forms.DialogResult.OK Then
                    ' This is counted before the Add, so the new conductor gets one more than the
                    ' number of same-named conductors already in the line. With two "X" already
                    ' present, the new one gets 3.
                    conductorElegido.SetNumeroReferencia(ObtenerCantidadConductoresEnLinea(conductorElegido.GetNombre))
                    ' The catalogue value is scaled by 10^-6 after the properties dialog has
                    ' closed, so the dialog shows the unscaled figure. For example, 18 becomes
                    ' 0.000018. Conductors already in the line are not rescaled here.
                    conductorElegido.SetCoeficienteDilatacion(conductorElegido.GetCoeficienteDilatacion() * 10 ^ (-6))
                    listadoConductoresCopia.Add(conductorElegido)
                    ' A PosicionAnterior of -1 marks a conductor added in this session.
                    ' ActualizarPosicionConductor only searches for non-negative positions, so -1
                    ' never matches.
                    DGVConductoresEnLinea.Rows.Add(conductorElegido.GetNombre, conductorElegido.GetNombreUNE(), conductorElegido.GetNumeroReferencia(), -1)
                    DGVConductoresEnLinea.Rows(DGVConductoresEnLinea.Rows.Count - 1).Cells(1).Selected = True
                    VerificarBotonesEnLinea()
                    hayQueCalcularCantones = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Obtiene un conductor
    ''' </summary>
    ''' <param name="nombre"></param>
    ''' <param name="esConductorDeLinea"></param>
    ''' <returns>CConductorEnLinea</returns>
    ''' <remarks></remarks>
    Private Function ObtenerConductor(ByVal nombre As String, _
                                      Optional ByVal esConductorDeLinea As Boolean = True)
        Dim datosConductor() As DataRow
        ' Single quotes in the name are doubled so that the DataTable filter expression stays
        ' valid.
        datosConductor = DBMS_Evravel_DataSet.Tables("Conductores").Select(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(1) & "='" & _
                                                                            Replace(nombre, "'", "''") & "'")
        If datosConductor.Length > 0 Then
            Dim fila As DataRow
            fila = datosConductor(0)
            ' Declared without a type, so the setters below are late-bound. Both conductor classes
            ' must expose them under these names.
            Dim nuevoConductor
            If esConductorDeLinea Then
                nuevoConductor = New MClases_Genericas.CConductorEnLinea()
            Else
                nuevoConductor = New MClases_Genericas.CConductorDisponible()
            End If
            nuevoConductor.SetNombre(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(1)).ToString)
            ' An empty or DBNull value becomes "".
            nuevoConductor.SetNombreUNE(If(String.IsNullOrEmpty(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(2)).ToString), "", fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(2)).ToString))
            ' If the row's type is not in TIPO_CONDUCTOR, the index is -1.
            nuevoConductor.SetIndexTipo(Array.IndexOf(MConfiguracion.TIPO_CONDUCTOR, fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(3))))
            nuevoConductor.SetSeccion(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(4)))
            nuevoConductor.SetModuloElasticidad(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(5)))
            nuevoConductor.SetPeso(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(6)))
            nuevoConductor.SetDiametroAparente(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(7)))
            nuevoConductor.SetCargaRotura(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(8)))
            nuevoConductor.SetCoeficienteDilatacion(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(9)))
            nuevoConductor.SetResistencia(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(10)))
            If Not esConductorDeLinea Then
                nuevoConductor.SetZonaACond1(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(11)))
                nuevoConductor.SetZonaACond2(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(12)))
                nuevoConductor.SetZonaBCond1(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(13)))
                nuevoConductor.SetZonaBCond2(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(14)))
                nuevoConductor.SetZonaBCond3(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(15)))
                nuevoConductor.SetZonaBCond4(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(16)))
                nuevoConductor.SetZonaCCond1(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(17)))
                nuevoConductor.SetZonaCCond2(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(18)))
                nuevoConductor.SetZonaCCond3(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(19)))
                nuevoConductor.SetZonaCCond4(fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(20)))
            Else
                ' For conductors in the line, zone values are written into the arrays the getters
                ' return, not through setters.
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaA()(0) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(11))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaA()(1) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(12))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaB()(0) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(13))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaB()(1) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(14))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaB()(2) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(15))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaB()(3) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(16))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaC()(0) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(17))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaC()(1) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(18))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaC()(2) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(19))
                nuevoConductor.GetValoresCondiciones.GetCondicionesZonaC()(3) = fila(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(20))
            End If
            Return nuevoConductor
        End If
        ' Nothing is returned when no catalogue row has this name.
        Return Nothing
    End Function
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón Eliminar conductor de línea
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BQuitarConductorDeLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarConductorDeLinea.Click
        If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
            ' Renumber before anything is removed. DecremetarCantidadConductoresenLinea reads grid
            ' row i for list item i, so the list and the grid must still have the same count and
            ' order.
            DecremetarCantidadConductoresenLinea(DGVConductoresEnLinea.CurrentRow.Cells(0).Value, DGVConductoresEnLinea.CurrentRow.Cells(2).Value)
            ' This uses CurrentRow.Index before the grid row is removed. If the grid went first,
            ' the current row would move and a different list item would be removed.
            listadoConductoresCopia.RemoveAt(DGVConductoresEnLinea.CurrentRow.Index)
            DGVConductoresEnLinea.Rows.RemoveAt(DGVConductoresEnLinea.CurrentRow.Index)
            VerificarBotonesEnLinea()

            hayQueCalcularCantones = True
        End If
    End Sub
    ''' <summary>
    ''' Obtiene el numero de conductores que están en línea de un determinado tipo y nombre
    ''' </summary>
    ''' <param name="nombre">Nombre del tipo de conductor</param>
    ''' <returns>Entero que indica el numero de conductores que presentan esas características</returns>
    ''' <remarks></remarks>
    Private Function ObtenerCantidadConductoresEnLinea(ByVal nombre As String) As Integer
        ' Starting at 1 makes the result the next free reference number, not a plain count.
        Dim cantidad As Integer = 1
        Dim conductor As MClases_Genericas.CConductorEnLinea
        For Each conductor In listadoConductoresCopia
            If conductor.GetNombre = nombre Then
                cantidad += 1
            End If
        Next
        Return cantidad
    End Function
    ''' <summary>
    ''' Decrementa el numero de conductores en linea
    ''' </summary>
    ''' <param name="nombre">Nombre del tipo de conductor</param>
    ''' <param name="numRef">Entero que indica el numero de referencia del conductor</param>
    ''' <remarks></remarks>
    Private Sub DecremetarCantidadConductoresenLinea(ByVal nombre As String, ByVal numRef As Integer)
        Dim i As Integer = 0
        While i < listadoConductoresCopia.Count
            ' Only conductors with the same name and a higher reference move down by one. For
            ' example, with references 1, 2, 3, removing 2 turns 3 into 2, in both the list and
            ' the grid's Índice column.
            If listadoConductoresCopia(i).GetNombre = nombre AndAlso listadoConductoresCopia(i).GetNumeroReferencia > numRef Then
                Dim valor As DataGridViewCell = DGVConductoresEnLinea.Rows(i).Cells(2)
                valor.Value -= 1
                listadoConductoresCopia(i).SetNumeroReferencia(listadoConductoresCopia(i).GetNumeroReferencia - 1)
            End If
            i += 1
        End While
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón Editar conductor disponible
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BEditCondDisponible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditCondDisponible.Click
        If DGVConductoresDisponibles.CurrentRow IsNot Nothing Then
            FPropiedadesConductorDisponible.ShowDialog(CType(ObtenerConductor(DGVConductoresDisponibles.CurrentRow.Cells(0).Value, False), MClases_Genericas.CConductorDisponible))
        End If
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón de cerrado del form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FSelConductores_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing also runs after Aceptar. That is harmless because the copy has already been
        ' cloned back, and ShowDialog refills it.
        listadoConductoresCopia.Clear()
        ' The handler is attached in each ShowDialog call, so it must be removed here or the next
        ' opening would attach it a second time.
        EliminarEventos()
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click sobre el botón Aceptar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' The list is reordered only when something changed in this session.
        If hayQueCalcularCantones Then
            OrdenarListaConductoresEnLinea()
        End If
        ' Clones are copied back, so the general list shares no objects with this dialog's copy.
        ClonarListasConductores(listadoConductoresCopia, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea)
        ' The maximum span depends on the conductors, so it is recalculated from the new list.
        MConfiguracionEjecutable.General.CalcularLSuspMaxima()
        If FEditarConductores.Visible Then
            FEditarConductores.ActualizarConductores()
        End If
        ' This needs the grid still filled, with its PosicionAnterior values, which is why it runs
        ' before the dialog closes.
        ActualizarConductoresApoyosEspeciales()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Actualiza las posiciones de los conductores en el listado de apoyos especiales para detectar las funciones propias de cada uno
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarConductoresApoyosEspeciales()
        Dim apoyo As MClases_Genericas.CApoyo
        For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If apoyo.EsApoyoEspecial Then
                Dim p As MClases_Genericas.CPuntoCable
                For Each p In apoyo.GetVectorPuntosCable
                    If p.GetCamposApoyoEspecial IsNot Nothing Then
                        With p.GetCamposApoyoEspecial
                            .SetPosConductorAnterior(ActualizarPosicionConductor(.GetPosConductorAnterior))
                            .SetPosConductorPosterior(ActualizarPosicionConductor(.GetposConductorPosterior))
                            .SetPosConductorDerivacion(ActualizarPosicionConductor(.GetPosConductorDerivacion))
                        End With
                    End If
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Obtiene la nueva posición de un conductor
    ''' </summary>
    ''' <param name="posicionAnterior">Entero que devuelve la posición anterior del conductor</param>
    ''' <returns>Entero que devuelve la posición actualizada en el DataGridView(-1 si no existe)</returns>
    ''' <remarks></remarks>
    Private Function ActualizarPosicionConductor(ByVal posicionAnterior As Integer) As Integer
        Dim i As Integer
        ' A negative stored position means no conductor, and it stays -1.
        If posicionAnterior >= 0 Then
            For i = 0 To DGVConductoresEnLinea.Rows.Count - 1
                ' For example, a conductor first loaded at index 2 and moved up to row 0 returns
                ' 0. A conductor that was removed has no row, so the result is -1.
                If DGVConductoresEnLinea.Rows(i).Cells(3).Value = posicionAnterior Then
                    Return i
                End If
            Next i
        End If
        Return -1

    End Function
    ''' <summary>
    ''' Intercambia los valores de dos conductores en línea
    ''' </summary>
    ''' <param name="pos1">Posición del conductor 1 en la lista</param>
    ''' <param name="pos2">Posición del conductor 2 en la lista</param>
    ''' <remarks></remarks>
    Private Sub IntercambiarConductoresEnLinea(ByVal pos1 As Integer, ByVal pos2 As Integer)
        Dim aux As MClases_Genericas.CConductorEnLinea = listadoConductoresCopia(pos1)
        listadoConductoresCopia(pos1) = listadoConductoresCopia(pos2)
        listadoConductoresCopia(pos2) = aux
    End Sub
    ''' <summary>
    ''' Ordena los conductores en línea de forma que los conductores de neutro sean los utlimos elementos del listado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OrdenarListaConductoresEnLinea()

        ' With zero or one conductor there is nothing to reorder.
        If listadoConductoresCopia.Count > 1 Then
            Dim j As Integer = 0
            Dim encontrado As Boolean = False
            Dim i As Integer = 0
            ' Each non-phase conductor at i is swapped with the first phase conductor after it.
            ' For example, [T, F, T, F] becomes [F, T, T, F] at i=0 and [F, F, T, T] at i=1. Phase
            ' conductors end up first. Non-phase conductors do not keep their relative order.
            While i < listadoConductoresCopia.Count - 1
                If listadoConductoresCopia(i).GetIndexFuncionCable <> [Enum].CFuncionCable.Fase Then
                    encontrado = False
                    j = i + 1
                    While Not encontrado And j < listadoConductoresCopia.Count
                        If listadoConductoresCopia(j).GetIndexFuncionCable = [Enum].CFuncionCable.Fase Then
                            encontrado = True
                        Else
                            j += 1
                        End If
                    End While
                    If encontrado Then
                        IntercambiarConductoresEnLinea(i, j)
                        IntercambiarConductoresEnLineaDGV(i, j)
                    End If
                End If
                i += 1
            End While
        End If
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón de editar conductor en línea
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BEditCondEnLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditCondEnLinea.Click
        If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
            ' The edit is applied in place to the copy. This relies on the grid row index
            ' equalling the list index.
            If FPropiedadesConductorSeleccionado.ShowDialog(listadoConductoresCopia(DGVConductoresEnLinea.CurrentRow.Index), False) = Windows.Forms.DialogResult.OK Then
                hayQueCalcularCantones = True
            End If
        End If
    End Sub
#End Region
#Region "Dobleclick sobre DGV"
    ''' <summary>
    ''' Evento que se produce al hacer doble click sobre un conductor Disponible
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGVConductoresDisponibles_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVConductoresDisponibles.CellDoubleClick
        If DGVConductoresDisponibles.CurrentRow IsNot Nothing Then
            FPropiedadesConductorDisponible.ShowDialog(CType(ObtenerConductor(DGVConductoresDisponibles.CurrentRow.Cells(0).Value, False), MClases_Genericas.CConductorDisponible))
        End If
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer doble click sobre un conductor de línea
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGVConductoresEnLinea_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVConductoresEnLinea.CellDoubleClick
        If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
            If FPropiedadesConductorSeleccionado.ShowDialog(listadoConductoresCopia(DGVConductoresEnLinea.CurrentRow.Index), False) = Windows.Forms.DialogResult.OK Then
                hayQueCalcularCantones = True
            End If
        End If
    End Sub
    Private Sub FSeleccionarConductores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This instance is reused across openings, so scaling is applied only on its first Load.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub
#End Region
    ''' <summary>
    ''' All columns are swapped, including the hidden PosicionAnterior, so each conductor's original
    ''' index moves with it.
    ''' </summary>
    Private Sub IntercambiarConductoresEnLineaDGV(ByVal pos1 As Integer, ByVal pos2 As Integer)
        Dim valor As Object = Nothing
        For i = 0 To DGVConductoresEnLinea.Columns.Count - 1
            valor = DGVConductoresEnLinea.Rows(pos1).Cells(i).Value
            DGVConductoresEnLinea.Rows(pos1).Cells(i).Value = DGVConductoresEnLinea.Rows(pos2).Cells(i).Value
            DGVConductoresEnLinea.Rows(pos2).Cells(i).Value = valor
        Next i
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón Subir conductor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BSubirConductor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSubirCondEnLinea.Click
        If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
            Dim pos As Integer = DGVConductoresEnLinea.CurrentRow.Index
            If pos > 0 Then
                ' The current row is not moved, so the selection stays on index pos, which now
                ' holds the other conductor.
                IntercambiarConductoresEnLinea(pos, DGVConductoresEnLinea.CurrentRow.Index - 1)
                IntercambiarConductoresEnLineaDGV(pos, DGVConductoresEnLinea.CurrentRow.Index - 1)
                hayQueCalcularCantones = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Evento que se produce al hacer click en el botón Bajar conductor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BBajarConductor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBajarCondEnLinea.Click
        If DGVConductoresEnLinea.CurrentRow IsNot Nothing Then
            Dim pos As Integer = DGVConductoresEnLinea.CurrentRow.Index
            If pos < DGVConductoresEnLinea.Rows.Count - 1 Then
                IntercambiarConductoresEnLinea(pos, DGVConductoresEnLinea.CurrentRow.Index + 1)
                IntercambiarConductoresEnLineaDGV(pos, DGVConductoresEnLinea.CurrentRow.Index + 1)
                hayQueCalcularCantones = True
            End If

        End If
    End Sub

    Private Sub DGVConductoresEnLinea_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVConductoresEnLinea.RowEnter
        ' Up is enabled on every row but the first, and Down on every row but the last.
        If e.RowIndex > 0 Then
            BSubirCondEnLinea.Enabled = True
        Else
            BSubirCondEnLinea.Enabled = False
        End If
        If e.RowIndex < DGVConductoresEnLinea.Rows.Count - 1 Then
            BBajarCondEnLinea.Enabled = True
        Else
            BBajarCondEnLinea.Enabled = False
        End If
    End Sub
End Class
