Option Compare Text

Imports MClases_Genericas_NL

''' <summary>
''' Catálogo de cables del modo NL (Configuración > Cables): la tabla Conductores_NL de la SGBD NL, con
''' las altas, modificaciones y bajas hechas en el cuadro FEditarConductor_NL.
''' </summary>
Public Class FEditarConductores_NL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A single full-row selection makes CurrentRow the row that Modificar and Eliminar act on. A
    ''' double-click on a cell is handled as Modificar.
    ''' </summary>
    Friend WithEvents DGVTablaConductores As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Friend WithEvents BAnyadir As New Button With {.Text = "Añadir", .AutoSize = True}
    Friend WithEvents BModificar As New Button With {.Text = "Modificar", .AutoSize = True}
    Friend WithEvents BEliminar As New Button With {.Text = "Eliminar", .AutoSize = True}
    Friend WithEvents BCerrar As New Button With {.Text = "Cerrar", .AutoSize = True}
    ''' <summary>
    ''' The grid shows this data set's Conductores_NL table, and the adapter reads it in and writes
    ''' its changes back.
    ''' </summary>
    Friend DSConductores_NL As New DBMS_Evravel_NL_DataSet()
    Friend Conductores_NLTableAdapter As New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter()

    Public Sub New()
        Dim panelBotones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        panelBotones.Controls.AddRange(New Control() {BCerrar, BEliminar, BModificar, BAnyadir})
        Me.Controls.Add(DGVTablaConductores)
        Me.Controls.Add(panelBotones)
        Me.Name = "FEditarConductores_NL"
        Me.Text = "Cables"
        ' Bound once, so every refill of the table shows in the grid without rebinding.
        DGVTablaConductores.DataSource = DSConductores_NL.Conductores_NL
    End Sub

    Private Sub FEditarConductores_NL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActualizarConductores()
    End Sub

    ''' <summary>Vuelve a leer el catálogo de la SGBD.</summary>
    Friend Sub ActualizarConductores()
        ' ClearBeforeFill is left True, so the table is replaced by the SGBD contents. After
        ' Guardar, this refill also brings in the IDs the SGBD gave new rows.
        Conductores_NLTableAdapter.ObtenerTodasLasTuplasConductoresNL(DSConductores_NL.Conductores_NL)
        ' Modificar and Eliminar need a current row, so they are only enabled while the catalogue
        ' has at least one.
        BModificar.Enabled = DSConductores_NL.Conductores_NL.Rows.Count > 0
        BEliminar.Enabled = BModificar.Enabled
    End Sub

    ''' <summary>Los nombres del catálogo, menos el de la fila que se edita, para que el cuadro no admita repetidos.</summary>
    Private Function Nombres(Optional ByVal excepto As DataRow = Nothing) As List(Of String)
        ' The edited row is skipped by reference, so a cable kept under its own name is not taken
        ' as a duplicate. Guardar refills the table, so rows marked Deleted are gone before the
        ' next call.
        Return (From fila In DSConductores_NL.Conductores_NL.AsEnumerable() Where fila IsNot excepto Select CStr(fila("Nombre"))).ToList()
    End Function

    Private Function FilaActual() As DataRow
        If DGVTablaConductores.CurrentRow Is Nothing Then Return Nothing
        ' The grid is bound to a DataTable, so each bound item is a DataRowView that wraps the
        ' DataRow.
        Return CType(DGVTablaConductores.CurrentRow.DataBoundItem, DataRowView).Row
    End Function

    ''' <summary>
    ''' Copia el conductor en la fila, columna a columna en el orden de TABLA_CONDUCTORES_CAMPOS_NL (sin el ID).
    ''' Los coeficientes de dilatación llegan del cuadro en 1e-6/ºC, la unidad de la tabla.
    ''' </summary>
    Friend Shared Sub CopiarConductorEnFila(ByVal c As CConductorNL, ByVal fila As DataRow)
        ' 32 values, placed in order: nine scalars, then five A, five C, three inner-wire values,
        ' five B and five D. Value i goes to field i + 1, because field 0 of
        ' TABLA_CONDUCTORES_CAMPOS_NL is the ID: the name goes to field 1 and the last D value to
        ' field 32. Each of the four arrays must give at least five values, or later values land
        ' one field earlier.
        Dim valores As New List(Of Object) From {c.GetNombre(), c.GetTipo(), c.GetSeccion(), c.GetDiametroExterior(), c.GetPesoUnitario(),
            c.GetCargaDeRotura(), c.GetTemperaturaReferencia(), c.GetHilosExt_ModuloElast(), c.GetHilosExt_CoefDilTerm()}
        valores.AddRange(c.GetHilosExt_EsfDef_A().Take(5).Cast(Of Object)())
        valores.AddRange(c.GetHilosExt_Fluencia_C().Take(5).Cast(Of Object)())
        valores.AddRange({c.GetHilos_Int_Ext_Diferentes(), c.GetHilosInt_ModuloElast(), c.GetHilosInt_CoefDilTerm()})
        valores.AddRange(c.GetHilosInt_EsfDef_B().Take(5).Cast(Of Object)())
        valores.AddRange(c.GetHilosInt_Fluencia_D().Take(5).Cast(Of Object)())
        For i As Integer = 0 To valores.Count - 1
            fila(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(i + 1)) = valores(i)
        Next
    End Sub

    Private Sub Guardar()
        ' Update sends INSERT, UPDATE or DELETE according to each row's state. The refill that
        ' follows clears those states and loads the new IDs.
        Conductores_NLTableAdapter.Update(DSConductores_NL.Conductores_NL)
        ActualizarConductores()
    End Sub

    Private Sub BAnyadir_Click(sender As Object, e As EventArgs) Handles BAnyadir.Click
        ' All catalogue names are passed, so the dialog can reject a name that is already used.
        If FEditarConductor_NL.ShowDialog(Nombres()) = DialogResult.OK Then
            Dim fila As DataRow = DSConductores_NL.Conductores_NL.NewRow()
            CopiarConductorEnFila(FEditarConductor_NL.GetConductorNL(), fila)
            ' Adding the row gives it the Added state, so Update inserts it.
            DSConductores_NL.Conductores_NL.Rows.Add(fila)
            Guardar()
        End If
    End Sub

    Private Sub BModificar_Click(sender As Object, e As EventArgs) Handles BModificar.Click, DGVTablaConductores.CellDoubleClick
        Dim fila As DataRow = FilaActual()
        ' The row fills the dialog. Its own name is left out of the duplicate check.
        If fila IsNot Nothing AndAlso FEditarConductor_NL.ShowDialog(fila, Nombres(fila)) = DialogResult.OK Then
            ' Writing into the row marks it Modified, and Update finds it by its original ID.
            CopiarConductorEnFila(FEditarConductor_NL.GetConductorNL(), fila)
            Guardar()
        End If
    End Sub

    Private Sub BEliminar_Click(sender As Object, e As EventArgs) Handles BEliminar.Click
        Dim fila As DataRow = FilaActual()
        If fila IsNot Nothing AndAlso MsgBox(String.Format("¿ Deseas eliminar el cable {0} ?", fila("Nombre")), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
            ' The row came from a fill, so Delete marks it Deleted rather than removing it. Update
            ' then issues the DELETE by its original ID.
            fila.Delete()
            Guardar()
        End If
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub FEditarConductores_NL_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on every close, whether from Cerrar or from the window's own close box.
        FControladorMDI.VerificarNumVentanasAbiertas()
    End Sub

End Class
