Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Dialogs2

    ''' <summary>Listado de cruzamientos, alta y edición de uno, y elección del punto de colisión.</summary>
    Public Class CruzamientosTests

        ''' <summary>
        ''' A first Aceptar in the editor adds a generic crossing; the list's properties command
        ''' then reopens it and only its name is changed. The assertions show that the edit replaces
        ''' the crossing rather than adding a second one, and that the fields left untouched keep
        ''' the values typed the first time.
        ''' </summary>
        <Fact>
        Public Sub UnCruzamientoAgregadoYEditadoQuedaEnLaLinea()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            ' The inner call returns the object of the planos window's GetPlanta, and
            ' RecalcularVar is then run on that object, not on the window.
            Ejecutar(Ejecutar(Ventana("FPlanos"), "GetPlanta"), "RecalcularVar") ' la longitud del trazado en planta
            Dim lista As Form = Ventana("FEditarCruzamientos")
            Dim editor As Form = Ventana("FEditarCruzamiento")
            ' Ejecutar picks a method by name and argument count, so a click handler needs both
            ' the Nothing sender and EventArgs.Empty to be found.
            Ejecutar(Ventana("FControladorMDI"), "BCruzamientos_Click", Nothing, EventArgs.Empty)
            ' AlMostrar hooks VisibleChanged and unhooks itself on the first showing, so it must
            ' be registered before the call that shows the editor. Each one serves a single
            ' showing, which is why a second one is registered before the edit.
            AlMostrar(editor, Sub()
                                  ' The enum value is used directly as the list index, so the
                                  ' combo's items must follow the enum's order.
                                  CType(Ctl(editor, "CBTiposCruzamiento"), ComboBox).SelectedIndex = TiposCruzamiento.GENERICO
                                  Ctl(editor, "TBDenominacion").Text = "Camino 1"
                                  Ctl(editor, "TBDistOrigen").Text = "120"
                                  Ctl(editor, "TBAnchuraEnTrazadoCruzGen").Text = "6"
                                  Ctl(editor, "TBDistMinHor").Text = "7"
                                  Ctl(editor, "TBdistMinVert").Text = "6"
                                  ' Once the action returns, AlMostrar closes the form if it is
                                  ' still visible.
                                  Pulsar(editor, "BAceptar")
                              End Sub)
            ' This shows the editor modally; the registered action runs inside its message loop,
            ' and the call returns after the editor closes.
            Ejecutar(lista, "AgregarNuevoCruzamiento", Nothing, EventArgs.Empty)
            AlMostrar(editor, Sub()
                                  Ctl(editor, "TBDenominacion").Text = "Camino 2"
                                  Pulsar(editor, "BAceptar")
                              End Sub)
            ' The assertions below can only hold if the list's properties command acts on the row
            ' that is current in this grid.
            Dim tabla = CType(Ctl(lista, "DGVCruzamientos"), DataGridView)
            ' La ventana principal no se muestra en las pruebas: la tabla se enlaza a sus datos al pedirle el contexto.
            tabla.BindingContext = lista.BindingContext
            ' Row 0 is the only crossing at this point, so this selects the one just added.
            tabla.CurrentCell = tabla.Rows(0).Cells(1)
            Ejecutar(lista, "PropiedadesCruzamiento_Click", Nothing, EventArgs.Empty)
            ' Accepting the list is what commits to the line; the assertions read the crossings
            ' from general only after this call.
            Ejecutar(lista, "BAceptar_Click", Nothing, EventArgs.Empty)

            Assert.Equal(1, general.GetListadoCruzamientos.Count)
            Dim cruzamiento As CCruzMadre = general.GetListadoCruzamientos(0)
            Assert.Equal("Camino 2", cruzamiento.GetDenominacion)
            Assert.Equal(TiposCruzamiento.GENERICO, cruzamiento.GetTipoCruzamiento)
            ' 120 and 7 come from the first showing; the second showing changed only the name, so
            ' they must have survived the edit.
            Assert.Equal(120.0, cruzamiento.GetDistanciaPuntoOrigen)
            Assert.Equal(7.0, cruzamiento.GetDistMinHor)
        End Sub

        ''' <summary>
        ''' Only the first border is entered. The second border and the width are checked to show
        ''' that the road keeps its edge and its width.
        ''' </summary>
        <Fact>
        Public Sub UnaCarreteraGuardaSuBordeYSuAnchura()
            CrearLineaTresApoyos().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Ejecutar(Ejecutar(Ventana("FPlanos"), "GetPlanta"), "RecalcularVar")
            Dim lista As Form = Ventana("FEditarCruzamientos")
            Dim editor As Form = Ventana("FEditarCruzamiento")
            ' The list form's Show overload with one parameter is the one picked here.
            Ejecutar(lista, "Show", 250.0)
            AlMostrar(editor, Sub()
                                  CType(Ctl(editor, "CBTiposCruzamiento"), ComboBox).SelectedIndex = TiposCruzamiento.VIALES_AUTOPISTA
                                  Ctl(editor, "TBDenominacion").Text = "Carretera 1"
                                  Ctl(editor, "TBDistMinHor").Text = "7"
                                  Ctl(editor, "TBdistMinVert").Text = "6"
                                  Dim borde1 = CType(Ctl(editor, "DSBorder1"), DataSet).Tables(0)
                                  ' Both points share 120 in their first column, and the asserted
                                  ' distance from origin is 120.
                                  borde1.Rows.Add("120", "-10")
                                  borde1.Rows.Add("120", "10")
                                  ' The distance and angle calculation is called explicitly
                                  ' because the rows go straight into the DataSet behind the grid.
                                  Ejecutar(editor, "CalcularDistanciaAlPuntoOrigenYAngulo", Ctl(editor, "DGVBorder1"))
                                  CType(Ctl(editor, "CBAnchuraCarretera"), CheckBox).Checked = True
                                  Ctl(editor, "TBAnchuraCarretera").Text = "8"
                                  Pulsar(editor, "BAceptar")
                              End Sub)
            Ejecutar(lista, "AgregarNuevoCruzamiento", Nothing, EventArgs.Empty)
            Ejecutar(lista, "BAceptar_Click", Nothing, EventArgs.Empty)
            ' Late binding on Object reaches the road-specific getters without a cast; the line is
            ' read through MConfiguracionEjecutable.General because the CGeneral built above was
            ' not kept.
            Dim carretera As Object = MConfiguracionEjecutable.General.GetListadoCruzamientos(0)
            Assert.Equal(120.0, carretera.GetDistanciaPuntoOrigen)
            Assert.Equal(8.0, carretera.GetAnchuraCruz)
            Assert.Equal(2, carretera.GetEntidadBorder1.GetListaPuntos.Count)
            ' Only the first border was filled, yet the second also has 2 points.
            Assert.Equal(2, carretera.GetEntidadBorder2.GetListaPuntos.Count)
        End Sub

        ''' <summary>
        ''' A border with one row cannot be accepted. The test reads the Aceptar button's state and
        ''' never presses it, so AlMostrar closes the editor itself.
        ''' </summary>
        <Fact>
        Public Sub UnBordeDeUnSoloNodoNoDejaAceptar()
            CrearLineaTresApoyos().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim editor As Form = Ventana("FEditarCruzamiento")
            Dim habilitado As Boolean
            AlMostrar(editor, Sub()
                                  CType(Ctl(editor, "CBTiposCruzamiento"), ComboBox).SelectedIndex = TiposCruzamiento.VIALES_AUTOPISTA
                                  Ctl(editor, "TBDenominacion").Text = "Carretera 1"
                                  Ctl(editor, "TBDistMinHor").Text = "7"
                                  Ctl(editor, "TBdistMinVert").Text = "6"
                                  CType(Ctl(editor, "DSBorder1"), DataSet).Tables(0).Rows.Add("120", "-10")
                                  ' The grid check is called directly after adding the row
                                  ' straight into the DataSet.
                                  Ejecutar(editor, "ComprobarErroresEnDGV")
                                  habilitado = Ctl(editor, "BAceptar").Enabled
                              End Sub)
            ' The three-parameter Show overload is picked by its argument count.
            Ejecutar(editor, "Show", 1, 250.0, New List(Of String))
            Assert.False(habilitado)
        End Sub

        <Fact>
        Public Sub UnGenericoSinAnchuraAdmiteLaDistanciaYLuegoLaAnchura()
            CrearLineaTresApoyos().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim editor As Form = Ventana("FEditarCruzamiento")
            Dim segundoPunto As String = Nothing
            AlMostrar(editor, Sub()
                                  CType(Ctl(editor, "CBTiposCruzamiento"), ComboBox).SelectedIndex = TiposCruzamiento.GENERICO
                                  ' The width is cleared first, so the distance is entered while
                                  ' the crossing has no width, which is the case the test name
                                  ' describes.
                                  Ctl(editor, "TBAnchuraEnTrazadoCruzGen").Text = ""
                                  Ctl(editor, "TBDistOrigen").Text = "120"
                                  Ctl(editor, "TBAnchuraEnTrazadoCruzGen").Text = "6"
                                  ' El segundo punto es la distancia más la anchura.
                                  segundoPunto = Ctl(editor, "TBSegundoPuntoCruzGen").Text
                              End Sub)
            Ejecutar(editor, "Show", 1, 250.0, New List(Of String))
            ' 120 + 6 = 126, compared as the text the box shows.
            Assert.Equal("126", segundoPunto)
        End Sub

        <Fact>
        Public Sub ElPuntoDeColisionEsElElegido()
            Dim f As Form = Ventana("FSeleccionarPuntoColision")
            AlMostrar(f, Sub()
                             Dim dgv = CType(Ctl(f, "DGVPuntosColision"), DataGridView)
                             ' Row 1 is the second candidate, so 80.25 is expected.
                             dgv.CurrentCell = dgv.Rows(1).Cells(0)
                             Pulsar(f, "BAceptar")
                         End Sub)
            ' The list passed to ShowDialog supplies the candidate distances. The selection is
            ' read back after the dialog has closed and returned OK.
            Assert.Equal(DialogResult.OK, CType(Ejecutar(f, "ShowDialog", New List(Of Double) From {35.5, 80.25}), DialogResult))
            Assert.Equal(80.25, CDbl(Ejecutar(f, "GetDistPuntoColisionSeleccionado")))
        End Sub

        ''' <summary>
        ''' The test counts FormClosing events. A rejected Aceptar must leave that count at zero,
        ''' and only Cancel ends the dialog.
        ''' </summary>
        <Fact>
        Public Sub UnAnguloVacioNoSeAceptaYElDialogoSigueAbierto()
            Dim f As Form = Ventana("FAnguloLinea")
            Dim mensajes As List(Of String) = Nothing
            Dim sigueAbierto As Boolean
            Dim cierres As Integer
            AlMostrar(f, Sub()
                             AddHandler f.FormClosing, Sub() cierres += 1
                             Ctl(f, "TBAngulo").Text = ""
                             mensajes = MensajesAl(Sub() Pulsar(f, "BAceptar"))
                             sigueAbierto = cierres = 0
                             Pulsar(f, "BCancelar")
                         End Sub)
            ' Cancel becomes the dialog's result, and the 90.0 passed in is shown back as "90".
            Assert.Equal(DialogResult.Cancel, CType(Ejecutar(f, "ShowDialog", 90.0), DialogResult))
            Assert.Equal({"Dato incompleto"}, mensajes.ToArray())
            Assert.True(sigueAbierto)
            ' Cancelado, queda el ángulo que tenía: el editor de cruzamientos vuelve a leerlo.
            Assert.Equal("90", Ctl(f, "TBAngulo").Text)
        End Sub

    End Class

End Namespace
