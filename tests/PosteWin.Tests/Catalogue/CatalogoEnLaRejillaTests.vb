Imports System.Windows.Forms
Imports Xunit

Partial Public Class CatalogoTests

    ''' <summary>
    ''' Adds two insulator strings and edits the weight of row 0, then deletes the row at index 2
    ''' and accepts. The saved table must hold the two new names plus the two remaining ones.
    ''' Columns 1 to 4 take the four values of each entry in order, so column 2 is the weight:
    ''' U160BS gets 26, and that value is read back from _Peso__kg_.
    ''' </summary>
    <Fact>
    Public Sub CatalogoDeAisladoresGuardaLoAgregadoCambiadoYEliminadoEnLaRejilla()
        Dim ventana As New FEditarAisladores()
        ventana.Show()
        Dim rejilla As DataGridView = Campo(ventana, "DGVTablaAisladores")
        Dim mensajes As List(Of String) = MensajesAl(
            Sub()
                For Each fila In {({"Cadena U120BS (4 elementos)", 22, 0.73, 0.07}), ({"Cadena U160BS (4 elementos)", 26, 0.8, 0.08})}
                    CType(Campo(ventana, "bAnadirAislador"), ToolStripButton).PerformClick()
                    Dim nueva As Integer = rejilla.Rows.Count - 1
                    For columna As Integer = 1 To 4
                        rejilla.Escribir(nueva, columna, CStr(fila(columna - 1)))
                    Next
                Next
                ' CStr formats 13.5 with the current culture, so the grid receives the decimal
                ' separator that culture uses.
                rejilla.Escribir(0, 2, CStr(13.5))
                rejilla.CurrentCell = rejilla.Rows(2).Cells(1)
                CType(Campo(ventana, "bEliminarAislador"), ToolStripButton).PerformClick()
                ' The deletion must leave exactly four rows, counting the two rows just added.
                Assert.Equal(4, rejilla.Rows.Count)
                CType(Campo(ventana, "BAceptar"), Button).PerformClick()
            End Sub)

        ' An empty list means accepting the window raised no message at all.
        Assert.Empty(mensajes)
        Dim leidos = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData()
        Assert.Equal({"Cadena U120BS (4 elementos)", "Cadena U160BS (4 elementos)", "Cadena U70BS (3 elementos)", "Cadena U70BS (4 elementos)"}, leidos.Select(Function(f) f.Denominación).OrderBy(Function(n) n).ToArray())
        ' The last argument is a precision of 6 decimal places, not a tolerance.
        Assert.Equal(26.0, leidos.Single(Function(f) f.Denominación.StartsWith("Cadena U160BS"))._Peso__kg_, 6)
        Assert.Equal(13.5, leidos.Single(Function(f) f.Denominación.StartsWith("Cadena U70BS (3"))._Peso__kg_, 6)
    End Sub

    ''' <summary>
    ''' Deletes LA-110, then copies the name of row 1 into row 0 so that two rows match. Accepting
    ''' must still find the duplicate among the rows left after the deletion and report it exactly
    ''' once.
    ''' </summary>
    <Fact>
    Public Sub CatalogoDeConductoresSigueComprobandoLasFilasTrasEliminarUna()
        Dim ventana As New FEditarConductores()
        ventana.Show()
        Dim rejilla As DataGridView = Campo(ventana, "DGVTablaConductores")
        Dim mensajes As List(Of String) = MensajesAl(
            Sub()
                rejilla.CurrentCell = rejilla.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells(1).Value) = "LA-110").Cells(1)
                CType(Campo(ventana, "bEliminarConductor"), ToolStripButton).PerformClick()
                rejilla.Escribir(0, 1, CStr(rejilla.Rows(1).Cells(1).Value))
                CType(Campo(ventana, "BAceptar"), Button).PerformClick()
            End Sub)

        Assert.Equal({"Error en duplicado"}, mensajes)
        ' Closing also runs inside MensajesAl, but the messages it collects are not checked here.
        MensajesAl(AddressOf ventana.Close)
        ' Because accepting failed, the deletion was never saved, so the stored catalogue still
        ' has all three conductors, LA-110 included.
        Assert.Equal({"LA-110", "LA-180", "LA-56"}, New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter().GetData().Select(Function(f) f.Nombre).OrderBy(Function(n) n).ToArray())
    End Sub

    ''' <summary>La selección de conductores con el catálogo leído y el conductor de aluminio dado elegido entre los disponibles.</summary>
    Private Shared Function SeleccionConDisponible(nombre As String) As FSeleccionarConductores
        ' Fills the dialog's own dataset with the whole catalogue and filters it to "Aluminio",
        ' then selects the first available row whose column 0 equals the name. First throws if
        ' that conductor is not listed.
        Dim cuadro As New FSeleccionarConductores()
        Dim catalogo As DBMS_Evravel_DataSet = Campo(cuadro, "DBMS_Evravel_DataSet")
        CType(Campo(cuadro, "ConductoresTableAdapter"), DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter).ObtenerTodasLasTuplasConductores(catalogo.Conductores)
        CType(Campo(cuadro, "CBTipoConductores"), ComboBox).SelectedItem = "Aluminio"
        Llamar(cuadro, "ActualizarConductoresDisponibles")
        Dim disponibles As DataGridView = Campo(cuadro, "DGVConductoresDisponibles")
        disponibles.CurrentCell = disponibles.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells(0).Value) = nombre).Cells(0)
        Return cuadro
    End Function

    ''' <summary>
    ''' Opens the properties of a catalogue conductor from the line-cables dialog and reads two
    ''' fields before BContinuar is pressed. 6390 is the rupture load this catalogue holds for
    ''' LA-180.
    ''' </summary>
    <Fact>
    Public Sub PropiedadesDeUnConductorDelCatalogoSeVenDesdeLosCablesDeLaLinea()
        Dim cuadro As FSeleccionarConductores = SeleccionConDisponible("LA-180")
        Dim vistos As New List(Of String)
        PulsarAlAbrir("BContinuar", Sub(propiedades) vistos.AddRange({"TBNombre", "TBCargaRotura"}.Select(Function(n) propiedades.Controls.Find(n, True)(0).Text)))
        Llamar(cuadro, "BEditCondDisponible_Click", cuadro, EventArgs.Empty)

        Assert.Equal({"LA-180", CStr(6390)}, vistos)
    End Sub

    ''' <summary>
    ''' Both the zone C and the user-zone first limiting conditions are replaced with new objects
    ''' first. A new cable must then show the catalogue's Zona_C_Cond_1 in the zone C field and "0"
    ''' in the user-zone field, which shows the user-zone field is not filled from zone C.
    ''' </summary>
    <Fact>
    Public Sub UnCableNuevoMuestraEnLaZonaUsuarioSusValoresYNoLosDeLaZonaC()
        With MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense
            .GetListaCondTenseZonaC()(0) = New MClases_Genericas.CCondicionLimTense()
            .GetListaCondTenseZonaU()(0) = New MClases_Genericas.CCondicionLimTense()
        End With
        Dim cuadro As FSeleccionarConductores = SeleccionConDisponible("LA-110")
        Dim catalogo As DBMS_Evravel_DataSet = Campo(cuadro, "DBMS_Evravel_DataSet")
        Dim vistos As New List(Of String)
        PulsarAlAbrir("BCancelar", Sub(propiedades) vistos.AddRange({"TBZonaCCond1", "TBZonaUcond1"}.Select(Function(n) propiedades.Controls.Find(n, True)(0).Text)))
        Llamar(cuadro, "BAnadirCond_Click", cuadro, EventArgs.Empty)

        Assert.Equal({CStr(catalogo.Conductores.Single(Function(f) f.Nombre = "LA-110").Zona_C_Cond_1), "0"}, vistos)
    End Sub

End Class
