Option Compare Text

Imports MClases_Genericas

Public Class FEditarCruzamientos

    'Lista clonada de los cruzamientos existentes en la planta
    Dim listaCruzamientosCopia As New List(Of CCruzMadre)
    'Indica el valor del ID del siguiente cruzamiento nuevo que se vaya a crear
    'cuando se añada uno nuevo
    Dim IDSiguienteCruzamiento As Integer
    'Longitud de la planta
    Dim longitudPlanta As Double
    'Indica si es la primera vez que se carga o no este formulario
    Dim esPrimeraVez As Boolean = True
    'Indica si lista de cruzamientos original ha cambiado y hay que realizar
    'modificaciones en el GUI del plano
    Dim hayQueActualizarCruzamientosEnGUI As Boolean = False


    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' The plan's list is not modified until Accept. Until then every change goes only to the clone
    ''' and the table.
    ''' </summary>
    Public Sub Show(ByVal longitudPlanta As Double)
        'Inicializo la variable que indica si hay que realizar
        'modificaciones en el GUI
        Me.hayQueActualizarCruzamientosEnGUI = False

        'Asigno la longitud de la planta en el dibujo
        Me.longitudPlanta = longitudPlanta

        'Elimino los datos de las estructuras temporales (DataSet y Lista) 
        VaciarEstructurasTemporales()

        'Clono los datos de los cruzamientos existentes en el listado para tener
        'dos estructuras diferentes (la original no se toca hasta GUARDAR)
        ClonarListaCruzamientos(MConfiguracionEjecutable.General.GetListadoCruzamientos(), _
                                Me.listaCruzamientosCopia)
        'Cargo las estructuras temporales existentes en los cruzamientos
        CargarEstructurasTemporalesEnCruz()

        'Relleno la tabla con el listado de cruzamientos
        RellenarTablaCruzamientos(Me.listaCruzamientosCopia)
        'Oculto la columna del ID en la tabla
        OcultarColumna(0)
        'Me pongo en la primera fila de la tabla
        PosicionInicialEnDGV()

        'Ordeno los Cruzamientos de la lista en la BindingSource
        OrdenarSegunDistOrigen()

        'Obtengo el valor del siguiente ID para cruzamientos nuevos
        Me.IDSiguienteCruzamiento = ObtenerIDMaximo(Me.listaCruzamientosCopia) + 1

        'Habilito/Deshabilito los distintos botones dependiendo si hay o no
        'elementos en el navegador
        VerificarBotonesNavegador()

        MyBase.Show()
    End Sub
    'Oculta las columnas deseadas de una tabla
    Private Sub OcultarColumna(ByVal posColum As Integer)
        ' Column 0 holds the ID. It stays in the grid while hidden, because Cells(0).Value is how
        ' the selected crossing is found.
        Me.DGVCruzamientos.Columns.Item(0).Visible = False
    End Sub
    'Me posiciono en la primera fila de la tabla
    Private Sub PosicionInicialEnDGV()
        If Me.DGVCruzamientos.Rows.Count > 0 Then
            Me.DGVCruzamientos.Rows(0).Cells(1).Selected = True
        End If
    End Sub
    'Habilita / Deshabilita los botones del Navegador
    Private Sub VerificarBotonesNavegador()
        ' This is called after each add and delete, so Delete and Properties are never enabled on
        ' an empty list.
        If Me.listaCruzamientosCopia.Count <= 0 Then
            Me.BEliminarCruzamiento.Enabled = False
            Me.BPropiedadesCruzamiento.Enabled = False
        Else
            Me.BEliminarCruzamiento.Enabled = True
            Me.BPropiedadesCruzamiento.Enabled = True
        End If
    End Sub
    'Obtiene el valor máximo del ID DEL CRUZAMIENTO dentro de una lista de cruzamientos
    Private Function ObtenerIDMaximo(ByRef listaCruz As List(Of CCruzMadre)) As Integer
        'Me aseguro que la lista no esta vacía
        If (listaCruz.Count = 0) Then
            Return 0
        End If

        ' Starting from the count rather than 0 keeps the next ID above both the number of
        ' crossings and every existing ID. With IDs 1, 2, 7 the result is 7 and the next new
        ' crossing gets 8; with IDs 1, 2 it is 2 and the next is 3.
        Dim IDMax As Integer = listaCruz.Count

        For Each cruz As CCruzMadre In listaCruz
            If cruz.GetID() > IDMax Then
                IDMax = cruz.GetID()
            End If
        Next

        Return IDMax
    End Function
    'Clona la lista de cruzamientos
    Public Sub ClonarListaCruzamientos(ByVal origen As List(Of CCruzMadre), ByRef destino As List(Of CCruzMadre))
        Dim i As Integer

        For i = 0 To (origen.Count - 1)
            ' Items are appended and the destination is never cleared here, so callers must empty
            ' it first or the entries are duplicated.
            destino.Add(origen(i).Clonar(Nothing))
        Next
    End Sub
    'Carga los datos de las estructuras temporales existentes en la lista de cruzamientos
    Private Sub CargarEstructurasTemporalesEnCruz()
        ' Typed as Object, so the border and node calls bind at run time on whatever crossing
        ' class the element is.
        For Each _cruz As Object In Me.listaCruzamientosCopia
            ''Si el cruzamiento NO es de tipo medida puesta, entonces no tiene Borde/s,
            ''puntos o algún tipo de estructura temporal ==> NO HAY QE HACER NADA
            If (_cruz.GetTipoCruzamiento() <> 9) Then
                'Vacío las estructuras temporales existentes en el cruzamiento (borde/s o puntos)
                VaciaEstructurasTemporalesEnCruz(_cruz)

                'Inserto los nuevos Puntos en el Borde 1, independientemente del tipo de cruzamiento que sea
                For Each punto As CPunto In _cruz.GetEntidadBorder1.GetListaPuntos()
                    ' Each point is rebuilt from its X, Y and Z, so the inserted node is a new
                    ' object rather than the point from the list being read.
                    _cruz.InsertarNodoEnBorde1(New CPunto(punto.GetX(), punto.GetY(), punto.GetZ()))
                Next

                'Inserto los nuevos Puntos en el Borde 2 (si lo tiene)
                'El tipo de cruzamiento Cruz. simple y Medida puesta solo tienen 1 sólo, por lo que
                'NO hay que cargar nada
                Select Case (_cruz.GetTipoCruzamiento())
                    Case 2, 3, 4, 5, 8
                        ' Some crossings of these types may have no second border, so it is
                        ' checked for Nothing.
                        If (_cruz.GetEntidadBorder2() IsNot Nothing) Then
                            For Each punto As CPunto In _cruz.GetEntidadBorder2.GetListaPuntos()
                                _cruz.InsertarNodoEnBorde2(New CPunto(punto.GetX(), punto.GetY(), punto.GetZ()))
                            Next
                        End If
                End Select
            End If
        Next
    End Sub
    'Vacia las estructuras temporales existentes en el cruzamiento
    Private Sub VaciaEstructurasTemporalesEnCruz(ByRef cruz As CCruzMadre)
        cruz.VaciaEstructurasTemporales()
    End Sub
    'Cargo los datos de listaCruzamientos en la TablaCruzamientos
    Private Sub RellenarTablaCruzamientos(ByVal listaCruzamientos As List(Of CCruzMadre))
        'Recorro todos los cruzamientos existentes en la planta y voy insertando 
        'los elementos en la Tabla
        Dim _cruz As CCruzMadre

        For i As Integer = 0 To (listaCruzamientos.Count - 1)
            _cruz = listaCruzamientos(i)
            'Escribo el cruzamiento en la tabla
            Me.DSCruzamientos.Tables.Item(0).Rows.Add(_cruz.GetID(), _
                                                      ObtenerNombreTipoCruzamiento(_cruz.GetTipoCruzamiento()), _
                                                      _cruz.GetDenominacion(), _
                                                      _cruz.GetDistanciaPuntoOrigen())
        Next
    End Sub
    'Vacía todos las estructuras temporales
    Private Sub VaciarEstructurasTemporales()
        Me.VaciarListaCruzamientos(Me.listaCruzamientosCopia)
        Me.VaciarDataSet()
    End Sub
    'Vacia la Lista de Cruzamientos existente
    Private Sub VaciarListaCruzamientos(ByRef listaCruzamiento As List(Of CCruzMadre))
        listaCruzamiento.Clear()
    End Sub
    'Vacía el DataSet (Borrando las filas de la Tabla)
    Private Sub VaciarDataSet()
        Me.DSCruzamientos.Tables.Item(0).Rows.Clear()
    End Sub
    'Escala el control Navegador
    Private Sub FListaCruzamientos_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If (Me.Navegador.Parent IsNot Nothing) Then
            'Centramos el navegador
            Me.Navegador.Left = (Me.Navegador.Parent.ClientSize.Width - Me.Navegador.Width) \ 2
        End If
    End Sub
    'Obtiene la denominacion de todos los cruzamientos existentes excluyendo el que se pasa por parámetro
    Private Function GetDenominacionCruzamientos(Optional ByVal IDAExcluir As Integer = -1) As List(Of String)
        Dim lista As New List(Of String)

        For Each _cruz As CCruzMadre In Me.listaCruzamientosCopia
            If _cruz.GetID() <> IDAExcluir Then
                ' Names are trimmed. Passing the ID of the crossing being edited leaves its own
                ' name out of the list.
                lista.Add(Trim(_cruz.GetDenominacion()))
            End If
        Next

        Return lista
    End Function
    'BOTÓN NUEVO CRUZAMIENTO
    Private Sub AgregarNuevoCruzamiento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgregarNuevoCruzamiento.Click
        ' The counter only advances in GuardarCruzamiento, so an editor that is closed without
        ' saving leaves this ID for the next new crossing.
        FEditarCruzamiento.Show(Me.IDSiguienteCruzamiento, _
                                Me.longitudPlanta, _
                                GetDenominacionCruzamientos())
    End Sub

    'Guarda los datos de un cruzamiento, ya sea editado o nuevo
    Public Sub GuardarCruzamiento(ByRef cruzamiento As CCruzMadre, _
                                  ByVal casoEdicionCruzamiento As Boolean)
        ' Any save marks the plan as changed, even if the values are the same as before.
        Me.hayQueActualizarCruzamientosEnGUI = True
        If casoEdicionCruzamiento Then 'Caso Edición
            ' These cells are addressed by position (2 is the name, 3 is the distance). They are
            ' only correct while CurrentRow is still the crossing that was opened for editing.
            Me.DGVCruzamientos.CurrentRow.Cells(2).Value = cruzamiento.GetDenominacion()
            Me.DGVCruzamientos.CurrentRow.Cells(3).Value = cruzamiento.GetDistanciaPuntoOrigen()
        Else 'caso Nuevo cruzamiento
            'añado el cruzamiento le la GUI y la lista
            Me.listaCruzamientosCopia.Add(cruzamiento)
            ' The table has a unique constraint on ID, so adding a row whose ID already exists
            ' throws.
            Me.DSCruzamientos.Tables.Item(0).Rows.Add(cruzamiento.GetID(),
                                                      ObtenerNombreTipoCruzamiento(cruzamiento.GetTipoCruzamiento()),
                                                      cruzamiento.GetDenominacion(),
                                                      cruzamiento.GetDistanciaPuntoOrigen())
            Me.IDSiguienteCruzamiento += 1
        End If

        'Ordeno la lista de Cruzamientos según su distancia al origen
        OrdenarSegunDistOrigen()

        'Refresco la lista de los Cruzamientos
        PosicionarCursorATravesDelID(cruzamiento.GetID())
        'Habilito/Deshabilito los botonoes del Navegador
        VerificarBotonesNavegador()
    End Sub
    'Posiciona, en la BS, el cursor del Navegador de cruzamientos
    'en la fila cuyo ID sea el que se le pasa por parámetro
    Private Sub PosicionarCursorATravesDelID(ByVal idCruz As Integer)
        Dim pos As Integer = Me.BSCruzamientos.Find("ID", idCruz)
        Me.BSCruzamientos.Position = pos
    End Sub
    'SACAR PROPIEDADES DEL CRUZAMIENTO
    Private Sub PropiedadesCruzamiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPropiedadesCruzamiento.Click
        If (Not (IsNothing(Me.DGVCruzamientos.CurrentRow()))) Then
            'Saco el cruzamiento que se quiere acceder consultando el ID
            FEditarCruzamiento.Show(CruzamientoAPartirdeID(Me.DGVCruzamientos.CurrentRow.Cells(0).Value), _
                                    Me.longitudPlanta, _
                                    GetDenominacionCruzamientos(Me.DGVCruzamientos.CurrentRow.Cells(0).Value), False)
        End If
    End Sub
    'Ordena la lista de cruzamientos entre si, según su Distancia al origen
    Private Sub OrdenarSegunDistOrigen()
        Dim cruz As CCruzMadre = Nothing
        'Ordeno la tabla
        ' Sorted on the underlying DataView: Mono's BindingSource.Sort rejects column names with spaces.
        CType(Me.BSCruzamientos.List, DataView).Sort = "Distancia al punto origen ASC"
        Me.BSCruzamientos.Position = 0

        'Ordeno los Cruzamientos de la Lista de Cruzamientos
        'Uso el algoritmo de la Burbuja
        For i As Integer = 0 To (Me.listaCruzamientosCopia.Count - 2)
            For j As Integer = i To (Me.listaCruzamientosCopia.Count - 1)
                If (Me.listaCruzamientosCopia(j).GetDistanciaPuntoOrigen() < _
                        Me.listaCruzamientosCopia(i).GetDistanciaPuntoOrigen()) Then
                    cruz = Me.listaCruzamientosCopia(j)
                    Me.listaCruzamientosCopia(j) = Me.listaCruzamientosCopia(i)
                    Me.listaCruzamientosCopia(i) = cruz
                End If
            Next
        Next
    End Sub
    'Devuelve el objeto que tiene asociado el ID que se pasa por parámetro
    'Pre: Existe el objeto
    Private Function CruzamientoAPartirdeID(ByVal id As Integer) As CCruzMadre
        Dim objEncontrado As Boolean = False
        Dim posCruz As Integer = 0

        ' Precondition: the ID exists. If it does not, posCruz ends at Count and the indexer below
        ' throws ArgumentOutOfRangeException.
        While (Not (objEncontrado) AndAlso posCruz < Me.listaCruzamientosCopia.Count)
            If (Me.listaCruzamientosCopia(posCruz).GetID() = id) Then
                objEncontrado = True 'Salgo del bucle
            Else
                posCruz += 1
            End If
        End While

        Return Me.listaCruzamientosCopia(posCruz)
    End Function
    'Botón Aceptar
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        'sólo actualizo los cruzamientos en la GUI si han ocurrido cambios en la
        'lista original de cruzamientos
        If (Me.hayQueActualizarCruzamientosEnGUI) Then
            'Inicializo los cruzamientos en el listado original para reemplazarlos
            'por los nuevos que hay en la copia
            Me.VaciarListaCruzamientos(MConfiguracionEjecutable.General.GetListadoCruzamientos())
            'Clono los datos de la copia en el listado original
            ClonarListaCruzamientos(Me.listaCruzamientosCopia,
                                    MConfiguracionEjecutable.General.GetListadoCruzamientos())
            'Cierro el formulario
            Me.Close()

            'solicito que me actualicen los cruzamientos en la GUI
            FPlanos.ActualizarCruzamientosEnGUI()
        Else
            ' With no changes the plan's list is left untouched and the drawing is not refreshed.
            Me.Close()
        End If
    End Sub
    Private Sub FListaCruzamientos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Emptying the copy here is why Accept clones the copy back into the plan before calling
        ' Close. Anything that reads the working list must run before Close.
        Me.VaciarEstructurasTemporales()

        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
    'BOTÓN BORRAR NUEVO CRUZAMIENTO
    Private Sub EliminarCruzamiento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarCruzamiento.Click
        ' The grid row itself is removed by the navigator, because this button is its DeleteItem.
        ' This handler only keeps the working list and the change flag in step.
        Dim cruz As CCruzMadre = CruzamientoAPartirdeID(Me.DGVCruzamientos.CurrentRow.Cells(0).Value)

        Me.listaCruzamientosCopia.Remove(CruzamientoAPartirdeID(Me.DGVCruzamientos.CurrentRow.Cells(0).Value))

        'Actualizo el navegador
        VerificarBotonesNavegador()

        'activo la bandera de que se han producido modificaciones
        Me.hayQueActualizarCruzamientosEnGUI = True

    End Sub
    'Ventana de PROPIEDADES de un cruzamiento
    Private Sub DGVCruzamientos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCruzamientos.CellDoubleClick
        If (Not (IsNothing(Me.DGVCruzamientos.CurrentRow()))) Then
            'Saco el cruzamiento que se quiere acceder consultando el ID
            FEditarCruzamiento.Show(CruzamientoAPartirdeID(Me.DGVCruzamientos.CurrentRow.Cells(0).Value), _
                                    Me.longitudPlanta, _
                                    GetDenominacionCruzamientos(Me.DGVCruzamientos.CurrentRow.Cells(0).Value), _
                                    False)
        End If
    End Sub

    Private Sub FEditarCruzamientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The instance keeps its fields between showings, so this flag limits scaling to the first
        ' Load.
        If (esPrimeraVez) Then
            EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FEditarCruzamientos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.VerificarNumVentanasAbiertas()
        Me.VaciarListaCruzamientos(Me.listaCruzamientosCopia)
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' Closing without Accept discards the working copy. The plan keeps its original crossings.
        Me.Close()
    End Sub
End Class
