' A dialog for choosing and ordering the conductors of the line. On load it fills the conductor
' catalogue from the data adapter and clones the global in-line list into a private working list,
' which it shows in the in-line grid. The available grid shows catalogue cables of the type picked
' in the combo box. The user can add a cable from that grid, remove, reorder or edit in-line
' cables, and each change raises a flag that callers read through GetHayQueCalcularCantones. Only
' Aceptar writes the working list back to the global configuration, then re-points the traction
' criteria, load adjustments and special supports to the new objects. Closing the form always
' clears the working list, so the next load starts again from the global list.
Option Compare Text

''' <summary>
''' The working list and the in-line grid are kept index for index: row i shows element i, and every
''' add, remove and swap touches both. The grid's third column holds each cable's position when the
''' dialog opened, or -1 for a cable added since.
''' </summary>
Public Class FSeleccionarCables_NL

    '*****************************************************************************************************
    '*******************************************   ATRIBUTOS   *******************************************
    '*****************************************************************************************************

    Private listadoCablesEnLinea As New List(Of MClases_Genericas_NL.CConductorNL)
    ''' <summary>
    ''' Set by any add, remove, reorder or accepted property edit of an in-line cable, and cleared
    ''' at the start of each load.
    ''' </summary>
    Private hayQueCalcularCantones As Boolean = False
    ''' <summary>
    ''' Lets the form be scaled only on its first load, so showing it again does not scale it a
    ''' second time.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    '*****************************************************************************************************
    '*******************************************   CONSTRUCTOR   *****************************************
    '*****************************************************************************************************

    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Under Mono the buttons strip docked at the bottom shrank to its border when it sized itself (its buttons are
        ' anchored to its bottom), so Aceptar and Cancelar were out of sight, and the content panel grew past the
        ' form's right side: there both keep their designed size.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Me.PanelBotones.AutoSize = False
            Me.PanelContenido.AutoSize = False
        End If
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        '-----------------------------------------------------------------------------------

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)

        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    '*****************************************************************************************************
    '***********************************************   MÉTODOS   *****************************************
    '*****************************************************************************************************

    '******************************************************************
    Private Sub FSeleccionarCables_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' The fade-in runs on every load, unlike the scaling above.
        MFuncionesGenericas.FormFade(Me, "in")

        hayQueCalcularCantones = False
        ' The catalogue must be loaded before CargarTiposCables, because picking a type in the
        ' combo box filters this very table.
        Me.Conductores_NLTableAdapter.ObtenerTodasLasTuplasConductoresNL(Me.DSConductores_NL.Tables("Conductores_NL"))

        ' Working on clones leaves the global conductors untouched until Aceptar, so closing the
        ' dialog any other way discards the edits.
        ClonarListasCables(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(), listadoCablesEnLinea)
        CargarListaCablesEnDGVLinea()
        CargarTiposCables()


    End Sub

    '********************************************************************
    Private Sub CargarTiposCables()
        ' Each row of the result gives one combo entry, taken from the same type column that
        ' cbTipoCables_SelectedIndexChanged filters on.
        Dim tablaTipos As DataTable = Conductores_NLTableAdapter.ObtenerTiposConductores()
        Dim row As DataRow
        Me.cbTipoCables.Items.Clear()
        For Each row In tablaTipos.Rows
            Me.cbTipoCables.Items.Add(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(2)).ToString())
        Next

        ' Setting the index from -1 to 0 raises SelectedIndexChanged, which fills the available
        ' grid. With no types the handler never runs, so the grid is cleared here instead.
        If Me.cbTipoCables.Items.Count > 0 Then
            Me.cbTipoCables.SelectedIndex = 0
        Else
            Me.DGVCablesDisponibles.Rows.Clear()
        End If

        VerificarBotonesDisponibles()
    End Sub

    '********************************************************************
    Private Sub ClonarListasCables(ByRef listaOriginal As List(Of MClases_Genericas_NL.CConductorNL), ByRef listaClonada As List(Of MClases_Genericas_NL.CConductorNL))

        Dim conductor As MClases_Genericas_NL.CConductorNL


        ' The target is emptied first, so the copy replaces the list's contents rather than
        ' appending to them.
        listaClonada.Clear()

        For Each conductor In listaOriginal
            ' Clonar gives each entry its own object, so edits to one list do not reach the other.
            listaClonada.Add(conductor.Clonar())
        Next


    End Sub

    '********************************************************************
    Private Sub CargarListaCablesEnDGVLinea()

        Me.DGVCablesEnLinea.Rows.Clear()

        Dim hayQueResaltar As Boolean = False


        For i As Integer = 0 To (Me.listadoCablesEnLinea.Count - 1)
            Dim conductor As MClases_Genericas_NL.CConductorNL = Me.listadoCablesEnLinea(i)
            ' The third value is the row's index at load time, which
            ' ActualizarConductoresApoyosEspeciales later uses to find where the cable ended up.
            Me.DGVCablesEnLinea.Rows().Add(conductor.GetNombre(), conductor.GetNumeroReferencia(), i)


            '' Comprobando si la ejecución incluye criterio de tracción y el cable está utilizado
            hayQueResaltar = False
            ' A cable referenced by name and reference number in any traction criterion of the
            ' specific-cable type is painted red on yellow and made read-only. The red back colour
            ' is also what disables the remove button in
            ' HabilitarONOBotonEliminarConductorEnLinea.
            For Each lista As List(Of MClases_Genericas_NL.CCriterioTraccionNL) In MConfiguracionEjecutable.General.GetCriteriosTraccionNL()
                For Each criterioTraccionNL As MClases_Genericas_NL.CCriterioTraccionNL In lista

                    If (Not criterioTraccionNL.GetCable() Is Nothing) Then
                        Dim critNL As MClases_Genericas_NL.CCriterioTraccionNL = criterioTraccionNL
                        If (critNL.GetTipoDeCable() = MClases_Genericas_NL.ETipoDeCable.CABLE_ESPECIFICO_EN_LINEA AndAlso critNL.GetCable().GetNombreConReferencia().Equals(conductor.GetNombreConReferencia()) = True) Then

                            Me.DGVCablesEnLinea.Rows(i).ReadOnly = True
                            Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.BackColor = Color.Red
                            Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.ForeColor = Color.Yellow
                            Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.SelectionBackColor = Color.Red
                            Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.SelectionForeColor = Color.Yellow

                            hayQueResaltar = True
                            Exit For
                        End If
                        critNL = Nothing
                    End If

                Next

                ' The inner Exit For only leaves the innermost loop, so the flag is checked again
                ' to stop the outer one.
                If (hayQueResaltar = True) Then
                    Exit For
                End If
            Next


            ' Load adjustments are searched only when no criterion matched. A match here paints
            ' the row red too, which blocks removal, but leaves the row editable.
            If (hayQueResaltar = False) Then
                For Each listaCargasNL As List(Of MClases_Genericas_NL.CCargaEstructuraNL) In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCargasSobreEstructurasNL()
                    For Each ajustesListaNL As MClases_Genericas_NL.CCargaEstructuraNL In listaCargasNL
                        For Each ajusteNL As MClases_Genericas_NL.CAjusteCargaEstructuraNL In ajustesListaNL.GetAjustesCargas()
                            Dim ajNL As MClases_Genericas_NL.CAjusteCargaEstructuraNL = ajusteNL
                            If (ajNL.GetTipoDeCable() = MClases_Genericas_NL.ETipoDeCable.CABLE_ESPECIFICO_EN_LINEA AndAlso ajNL.Getcable().GetNombreConReferencia().Equals(conductor.GetNombreConReferencia()) = True) Then

                                Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.ForeColor = Color.Yellow
                                Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.SelectionBackColor = Color.Red
                                Me.DGVCablesEnLinea.Rows(i).DefaultCellStyle.SelectionForeColor = Color.Yellow

                                hayQueResaltar = True
                                Exit For
                            End If
                            ajNL = Nothing
                        Next

                        ' Each nesting level rechecks the flag, because Exit For leaves only one
                        ' loop at a time.
                        If (hayQueResaltar = True) Then
                            Exit For
                        End If
                    Next

                    If (hayQueResaltar = True) Then
                        Exit For
                    End If
                Next
            End If

        Next

        ' Button states depend on the row count and the current row, so they are refreshed only
        ' after all rows exist.
        VerificarBotonesEnLinea()

        Me.DGVCablesEnLinea.Select()

    End Sub

    '********************************************************************
    Private Sub cbTipoCables_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbTipoCables.SelectedIndexChanged
        Dim rowsCables() As DataRow
        Dim i As Integer
        Me.DGVCablesDisponibles.Rows.Clear()

        ' Single quotes in the type are doubled so the DataTable filter expression still parses.
        ' Only the name column is copied into the available grid.
        rowsCables = Me.DSConductores_NL.Tables("Conductores_NL").Select(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(2) & "='" _
                                                                   & Me.cbTipoCables.SelectedItem.ToString().Replace("'", "''") & "'", MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(2) & " ASC")

        For i = 0 To (rowsCables.Length - 1)
            Me.DGVCablesDisponibles.Rows().Add(rowsCables(i)(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(1)))
        Next

        VerificarBotonesDisponibles()

    End Sub

    '********************************************************************
    Private Sub VerificarBotonesEnLinea()
        ' Up is enabled only for a current row below the first, and down only for a current row
        ' above the last. For example, with 3 rows and row 2 current, up is on and down is off.
        If (Me.DGVCablesEnLinea.Rows.Count > 0) Then
            Me.BEditCableEnLinea.Enabled = True
            If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
                If (Me.DGVCablesEnLinea.CurrentRow.Index > 0) Then
                    Me.BSubirCableEnLinea.Enabled = True
                Else
                    Me.BSubirCableEnLinea.Enabled = False
                End If
                If (Me.DGVCablesEnLinea.CurrentRow.Index < (Me.DGVCablesEnLinea.Rows.Count - 1)) Then
                    Me.BBajarCableEnLinea.Enabled = True
                Else
                    Me.BBajarCableEnLinea.Enabled = False
                End If
            Else
                Me.BSubirCableEnLinea.Enabled = False
                Me.BBajarCableEnLinea.Enabled = False
            End If
        Else
            Me.BSubirCableEnLinea.Enabled = False
            Me.BBajarCableEnLinea.Enabled = False
            Me.BEditCableEnLinea.Enabled = False
        End If

        ' The remove button is handled apart, because it also depends on whether the current row
        ' is highlighted.
        HabilitarONOBotonEliminarConductorEnLinea()

    End Sub

    '********************************************************************
    Public Function GetHayQueCalcularCantones() As Boolean
        ' Callers can read this after the dialog closes to learn whether the in-line cables
        ' changed, whether or not Aceptar was pressed.
        Return Me.hayQueCalcularCantones
    End Function

    '********************************************************************
    Private Sub VerificarBotonesDisponibles()
        ' Adding and editing both act on the current available row, so both need at least one row.
        If (Me.DGVCablesDisponibles.Rows.Count > 0) Then
            Me.BAnadirCableALinea.Enabled = True
            Me.BEditCableDisponible.Enabled = True
        Else
            Me.BAnadirCableALinea.Enabled = False
            Me.BEditCableDisponible.Enabled = False
        End If
    End Sub

    '********************************************************************
    Private Sub BAnadirCableALinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAnadirCableALinea.Click
        Dim nuevoCable As MClases_Genericas_NL.CConductorNL

        If (Not Me.DGVCablesDisponibles.CurrentRow Is Nothing) Then

            ' Builds a fresh conductor from the catalogue row, so each added cable is a new
            ' object, separate from any cable already in the line.
            nuevoCable = ObtenerCableDisponible(Me.DGVCablesDisponibles.CurrentRow.Cells(0).Value)

            If (Not nuevoCable Is Nothing) Then
                ' The cable is added only when its properties dialog returns OK.
                If (FPropiedadesConductorNLSeleccionado_NL.ShowDialog(nuevoCable, True) = DialogResult.OK) Then
                    ' The reference number is computed before the cable joins the list: with two
                    ' cables of that name already in the line, the new one gets 3.
                    nuevoCable.SetNumeroReferencia(Me.ObtenerCantidadCablesEnLinea(nuevoCable.GetNombre()))

                    Me.listadoCablesEnLinea.Add(nuevoCable)
                    ' -1 in the third column marks a cable that had no position when the dialog
                    ' opened.
                    Me.DGVCablesEnLinea.Rows().Add(nuevoCable.GetNombre(), nuevoCable.GetNumeroReferencia(), -1)

                    ' Selecting a cell of the new last row lets the button refresh treat it as the
                    ' current row.
                    Me.DGVCablesEnLinea.Rows(Me.DGVCablesEnLinea.Rows.Count - 1).Cells(1).Selected = True
                    VerificarBotonesEnLinea()
                    hayQueCalcularCantones = True
                End If
            End If
        End If

    End Sub

    '********************************************************************
    Private Function ObtenerCableEnLinea(ByVal nombre As String, ByVal numReferencia As Integer) As MClases_Genericas_NL.CConductorNL
        For Each cable As MClases_Genericas_NL.CConductorNL In Me.listadoCablesEnLinea
            ' Equals is case-sensitive here. The name plus the reference number picks one cable,
            ' since the numbers of cables sharing a name are kept consecutive from 1.
            If (cable.GetNombre().Equals(nombre) = True AndAlso cable.GetNumeroReferencia() = numReferencia) Then
                Return cable
            End If
        Next

        Return Nothing

    End Function

    '********************************************************************
    Private Function ObtenerCableDisponible(ByVal nombre As String) As MClases_Genericas_NL.CConductorNL
        Dim rowsCables() As DataRow
        Dim cable As MClases_Genericas_NL.CConductorNL
        Dim row As DataRow

        ' Only the first matching row is used. A name with no row returns Nothing, which
        ' BAnadirCableALinea_Click checks for.
        rowsCables = Me.DSConductores_NL.Tables("Conductores_NL").Select(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(1) & "='" & nombre.Replace("'", "''") & "'")
        If (rowsCables.Length > 0) Then
            row = rowsCables(0)
            cable = New MClases_Genericas_NL.CConductorNL()
            cable.SetId(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(0)))
            cable.SetNombre(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(1)))
            cable.SetTipo(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(2)))
            cable.SetSeccion(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(3)))
            cable.SetDiametroExterior(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(4)))
            cable.SetPesoUnitario(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(5)))
            cable.SetCargaDeRotura(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(6)))
            cable.SetTemperaturaReferencia(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(7)))
            cable.SetHilosExt_ModuloElast(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(8)))
            ' The table value is scaled by 0.000001, so a stored 23 becomes 0.000023. The
            ' inner-strand coefficient below is scaled the same way.
            cable.SetHilosExt_CoefDilTerm(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(9)) * 0.000001)

            ' Indices 0 to 4 each take one consecutive table column, here columns 10 to 14. The
            ' three blocks that follow use the same pattern.
            cable.SethilosExt_EsfDef_A(0, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(10)))
            cable.SethilosExt_EsfDef_A(1, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(11)))
            cable.SethilosExt_EsfDef_A(2, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(12)))
            cable.SethilosExt_EsfDef_A(3, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(13)))
            cable.SethilosExt_EsfDef_A(4, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(14)))

            cable.SethilosExt_Fluencia_C(0, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(15)))
            cable.SethilosExt_Fluencia_C(1, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(16)))
            cable.SethilosExt_Fluencia_C(2, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(17)))
            cable.SethilosExt_Fluencia_C(3, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(18)))
            cable.SethilosExt_Fluencia_C(4, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(19)))

            cable.SetHilos_Int_Ext_Diferentes(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(20)))
            cable.SetHilosInt_ModuloElast(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(21)))
            cable.SetHilosInt_CoefDilTerm(row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(22)) * 0.000001)

            cable.SethilosInt_EsfDef_B(0, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(23)))
            cable.SethilosInt_EsfDef_B(1, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(24)))
            cable.SethilosInt_EsfDef_B(2, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(25)))
            cable.SethilosInt_EsfDef_B(3, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(26)))
            cable.SethilosInt_EsfDef_B(4, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(27)))

            cable.SethilosInt_Fluencia_D(0, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(28)))
            cable.SethilosInt_Fluencia_D(1, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(29)))
            cable.SethilosInt_Fluencia_D(2, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(30)))
            cable.SethilosInt_Fluencia_D(3, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(31)))
            cable.SethilosInt_Fluencia_D(4, row(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(32)))

            Return cable
        Else
            Return Nothing
        End If
    End Function

    '********************************************************************
    Private Sub BQuitarCableDeLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BEliminarCableDeLinea.Click
        If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            ' Renumbering runs first, while the removed cable is still in the list. It keeps its
            ' own number, since only numbers greater than its own change.
            DecremetarCantidadCablesEnLinea(Me.DGVCablesEnLinea.CurrentRow.Cells(0).Value, Me.DGVCablesEnLinea.CurrentRow.Cells(1).Value)
            ' The list element and the grid row are removed at the same index, so the two stay
            ' aligned.
            Me.listadoCablesEnLinea.RemoveAt(Me.DGVCablesEnLinea.CurrentRow.Index)
            Me.DGVCablesEnLinea.Rows.RemoveAt(Me.DGVCablesEnLinea.CurrentRow.Index)

            VerificarBotonesEnLinea()
            hayQueCalcularCantones = True
        End If

    End Sub

    '********************************************************************
    Private Function ObtenerCantidadCablesEnLinea(ByVal nombre As String) As Integer
        ' 1 porque si el cable es el primero que se introduce o si no hay uno de ese tipo en la lista
        Dim cont As Integer = 1

        ' Counts the cables with this name and adds 1, so an empty list or a new name gives 1.
        For Each cable As MClases_Genericas_NL.CConductorNL In Me.listadoCablesEnLinea
            If (cable.GetNombre().Equals(nombre) = True) Then
                cont += 1
            End If
        Next

        Return cont

    End Function

    '********************************************************************
    Private Sub DecremetarCantidadCablesEnLinea(ByVal nombre As String, ByVal numRef As Integer)
        Dim i As Integer = 0
        Dim celdaCantidad As DataGridViewCell

        While (i < Me.listadoCablesEnLinea.Count)
            ' Under Option Compare Text this = is case-insensitive. Example: removing reference 1
            ' of three cables with the same name turns references 2 and 3 into 1 and 2.
            If (Me.listadoCablesEnLinea(i).GetNombre() = nombre AndAlso Me.listadoCablesEnLinea(i).GetNumeroReferencia() > numRef) Then
                celdaCantidad = Me.DGVCablesEnLinea.Rows(i).Cells(1)
                ' The grid cell is changed along with the object, so what is shown matches the
                ' number ObtenerCableEnLinea looks up.
                celdaCantidad.Value -= 1

                Me.listadoCablesEnLinea(i).SetNumeroReferencia(Me.listadoCablesEnLinea(i).GetNumeroReferencia() - 1)
            End If
            i += 1

        End While

    End Sub

    '********************************************************************
    Private Sub BEditCableDisponible_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BEditCableDisponible.Click
        LanzarPropiedadesCableDisponible()
    End Sub

    '********************************************************************
    Private Sub FSelCables_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing here is why each load must clone the global list again.
        listadoCablesEnLinea.Clear()
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    '********************************************************************
    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click

        ' The global list gets new clones, so criteria and adjustments still point to the old
        ' objects until ActualizarRestoDeEstructuras swaps them by name and reference.
        ClonarListasCables(listadoCablesEnLinea, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea())

        MConfiguracionEjecutable.General.CalcularLSuspMaxima()

        'Actualizado Form de editar conductores
        If (FEditarConductores_NL.Visible = True) Then
            FEditarConductores_NL.ActualizarConductores()
        End If
        ' Both updates must run after the clone above. The special-support update also reads the
        ' grid's third column, which is still filled at this point.
        ActualizarRestoDeEstructuras()
        ActualizarConductoresApoyosEspeciales()

        ' Setting DialogResult closes the modal form, which raises FormClosing and clears the
        ' working list.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    '********************************************************************
    Private Sub ActualizarRestoDeEstructuras()
        Dim conductorEnLinea As MClases_Genericas_NL.CConductorNL = Nothing


        For i As Integer = 0 To (MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count - 1)
            conductorEnLinea = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(i)

            For Each listaCT As List(Of MClases_Genericas_NL.CCriterioTraccionNL) In MConfiguracionEjecutable.General.GetCriteriosTraccionNL()
                For Each criterioT As MClases_Genericas_NL.CCriterioTraccionNL In listaCT
                    ' Matching is by name with reference, so after a reorder or removal a
                    ' criterion ends up on whichever cable now carries that name and number.
                    If (Not criterioT.GetCable() Is Nothing AndAlso criterioT.GetCable().GetNombreConReferencia().Equals(conductorEnLinea.GetNombreConReferencia()) = True) Then
                        criterioT.SetCable(conductorEnLinea)
                    End If
                Next

            Next


            For Each listaCargasNL As List(Of MClases_Genericas_NL.CCargaEstructuraNL) In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCargasSobreEstructurasNL()
                For Each ajustesListaNL As MClases_Genericas_NL.CCargaEstructuraNL In listaCargasNL
                    For Each ajusteNL As MClases_Genericas_NL.CAjusteCargaEstructuraNL In ajustesListaNL.GetAjustesCargas()
                        ' The load adjustments are re-pointed with the same name-and-reference
                        ' rule as the criteria above.
                        If (Not ajusteNL.Getcable() Is Nothing AndAlso ajusteNL.Getcable().GetNombreConReferencia().Equals(conductorEnLinea.GetNombreConReferencia()) = True) Then
                            ajusteNL.SetCable(conductorEnLinea)
                        End If
                    Next
                Next
            Next
        Next


    End Sub

    '********************************************************************
    Private Sub ActualizarConductoresApoyosEspeciales()
        Dim puntoCable As MClases_Genericas.CPuntoCable

        For Each apoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos()

            If (apoyo.EsApoyoEspecial() = True) Then
                Dim puntos() As MClases_Genericas.CPuntoCable = apoyo.GetVectorPuntosCable()

                For i As Integer = 0 To (puntos.Length - 1)
                    puntoCable = puntos(i)

                    ' The previous, next and branch conductor positions of each point are all
                    ' remapped to the new grid order.
                    If (Not puntoCable.GetCamposApoyoEspecial() Is Nothing) Then
                        With puntoCable.GetCamposApoyoEspecial()
                            .SetPosConductorAnterior(ActualizarPosicionConductor(.GetPosConductorAnterior()))
                            .SetPosConductorPosterior(ActualizarPosicionConductor(.GetposConductorPosterior()))
                            .SetPosConductorDerivacion(ActualizarPosicionConductor(.GetPosConductorDerivacion()))
                        End With
                    End If
                Next
            End If

        Next

    End Sub

    '********************************************************************
    Private Function ActualizarPosicionConductor(ByVal posicionAnterior As Integer) As Integer
        ' A negative position stays -1, so it never matches new rows, whose third column is also
        ' -1. Example: with original cables 0, 1 and 2, after removing 0 and moving 2 up the
        ' column reads [2, 1], so 1 maps to 1, 2 maps to 0 and 0 maps to -1.
        If (posicionAnterior >= 0) Then
            For i As Integer = 0 To (Me.DGVCablesEnLinea.Rows.Count - 1)
                If (Me.DGVCablesEnLinea.Rows(i).Cells(2).Value = posicionAnterior) Then
                    Return i
                End If
            Next

        End If

        Return -1

    End Function

    '********************************************************************
    Private Sub IntercambiarCablesEnLinea(ByVal pos1 As Integer, ByVal pos2 As Integer)
        Dim aux As MClases_Genericas_NL.CConductorNL

        ' Only the list is swapped here. IntercambiarCablesEnLineaDGV must swap the same two rows
        ' so list and grid stay aligned.
        aux = Me.listadoCablesEnLinea(pos1)
        Me.listadoCablesEnLinea(pos1) = Me.listadoCablesEnLinea(pos2)
        Me.listadoCablesEnLinea(pos2) = aux
    End Sub

    '********************************************************************
    Private Sub DGVCablesDisponibles_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVCablesDisponibles.CellDoubleClick
        LanzarPropiedadesCableDisponible()
    End Sub

    '********************************************************************
    Private Sub LanzarPropiedadesCableDisponible()
        If (Not Me.DGVCablesDisponibles.CurrentRow Is Nothing) Then
            ' The cable is rebuilt from the catalogue row each time, and the dialog result is not
            ' used.
            FEditarConductor_NL.ShowDialog(ObtenerCableDisponible(Me.DGVCablesDisponibles.CurrentRow.Cells(0).Value))
        End If
    End Sub

    '********************************************************************
    Private Sub DGVConductoresEnLinea_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVCablesEnLinea.CellDoubleClick
        If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            ' The cable is found by the name and reference shown in the current row, so the edit
            ' reaches the working-list object itself.
            If (FPropiedadesConductorNLSeleccionado_NL.ShowDialog(ObtenerCableEnLinea(Me.DGVCablesEnLinea.CurrentRow.Cells(0).Value, Me.DGVCablesEnLinea.CurrentRow.Cells(1).Value), False) = DialogResult.OK) Then
                hayQueCalcularCantones = True
            End If
        End If

    End Sub

    '********************************************************************
    Private Sub IntercambiarCablesEnLineaDGV(ByVal pos1 As Integer, ByVal pos2 As Integer)
        Dim aux As Object = Nothing
        Dim auxE As DataGridViewCellStyle = Nothing

        ' Every column value is swapped, including the original position in the third column, so
        ' that position travels with its cable.
        For i As Integer = 0 To (Me.DGVCablesEnLinea.Columns.Count - 1)
            aux = Me.DGVCablesEnLinea.Rows(pos1).Cells(i).Value
            auxE = Me.DGVCablesEnLinea.Rows(pos1).DefaultCellStyle

            Me.DGVCablesEnLinea.Rows(pos1).Cells(i).Value = Me.DGVCablesEnLinea.Rows(pos2).Cells(i).Value
            Me.DGVCablesEnLinea.Rows(pos1).DefaultCellStyle = Me.DGVCablesEnLinea.Rows(pos2).DefaultCellStyle

            Me.DGVCablesEnLinea.Rows(pos2).Cells(i).Value = aux
            Me.DGVCablesEnLinea.Rows(pos2).DefaultCellStyle = auxE
        Next
    End Sub

    '********************************************************************
    Private Sub BSubirCable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BSubirCableEnLinea.Click
        Dim indice As Integer

        If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            indice = Me.DGVCablesEnLinea.CurrentRow.Index()
            If (indice > 0) Then
                ' CurrentRow.Index still equals indice here, because CurrentCell is only moved
                ' after both swaps.
                IntercambiarCablesEnLinea(indice, Me.DGVCablesEnLinea.CurrentRow.Index() - 1)
                IntercambiarCablesEnLineaDGV(indice, Me.DGVCablesEnLinea.CurrentRow.Index() - 1)
                ' The selection follows the moved cable to its new row.
                Me.DGVCablesEnLinea.CurrentCell = Me.DGVCablesEnLinea.Rows(indice - 1).Cells(0)
                hayQueCalcularCantones = True
            End If
        End If
    End Sub

    '********************************************************************
    Private Sub BBajarCable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BBajarCableEnLinea.Click
        Dim indice As Integer

        If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            indice = Me.DGVCablesEnLinea.CurrentRow.Index()
            If (indice < (Me.DGVCablesEnLinea.Rows.Count - 1)) Then
                IntercambiarCablesEnLinea(indice, Me.DGVCablesEnLinea.CurrentRow.Index() + 1)
                IntercambiarCablesEnLineaDGV(indice, Me.DGVCablesEnLinea.CurrentRow.Index() + 1)
                ' The selection follows the moved cable one row down.
                Me.DGVCablesEnLinea.CurrentCell = Me.DGVCablesEnLinea.Rows(indice + 1).Cells(0)
                hayQueCalcularCantones = True
            End If

        End If
    End Sub

    '********************************************************************
    Private Sub DGVCablesEnLinea_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVCablesEnLinea.RowEnter
        ' Uses the entered row index rather than CurrentRow, which RowEnter raises before it is
        ' updated.
        If (e.RowIndex > 0) Then
            Me.BSubirCableEnLinea.Enabled = True
        Else
            Me.BSubirCableEnLinea.Enabled = False
        End If
        If (e.RowIndex < (Me.DGVCablesEnLinea.Rows.Count - 1)) Then
            Me.BBajarCableEnLinea.Enabled = True
        Else
            Me.BBajarCableEnLinea.Enabled = False
        End If

        ' Any exception from the remove-button check is ignored here.
        Try
            HabilitarONOBotonEliminarConductorEnLinea(e.RowIndex)
        Catch
        End Try

    End Sub

    '********************************************************************
    Private Sub BEditCableEnLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BEditCableEnLinea.Click
        If (Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            If (FPropiedadesConductorNLSeleccionado_NL.ShowDialog(ObtenerCableEnLinea(Me.DGVCablesEnLinea.CurrentRow.Cells(0).Value, Me.DGVCablesEnLinea.CurrentRow.Cells(1).Value), False) = DialogResult.OK) Then
                hayQueCalcularCantones = True
            End If
        End If

    End Sub

    '********************************************************************
    Private Sub HabilitarONOBotonEliminarConductorEnLinea(Optional ByVal posConductorEnLinea As Integer = -1)
        ' -1 means no position was given, so the current row is used. If there is none, the value
        ' stays -1 and removal is disabled.
        If (posConductorEnLinea = -1 AndAlso Not Me.DGVCablesEnLinea.CurrentRow Is Nothing) Then
            posConductorEnLinea = Me.DGVCablesEnLinea.CurrentRow.Index()

        End If

        ' A red row marks a cable that is used by a criterion or load adjustment, so it cannot be
        ' removed.
        If (posConductorEnLinea = -1 OrElse Me.DGVCablesEnLinea.Rows(posConductorEnLinea).DefaultCellStyle.BackColor = Color.Red) Then
            Me.BEliminarCableDeLinea.Enabled = False
        Else
            Me.BEliminarCableDeLinea.Enabled = True
        End If

    End Sub

End Class
