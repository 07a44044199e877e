Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Dialogs2

    ''' <summary>Edición de un apoyo desde la ventana de planos.</summary>
    Public Class EditarApoyoTests

        ''' <summary>
        ''' The middle support of the three-support line is edited. Changes reach the line only
        ''' through the planos window's update.
        ''' </summary>
        <Fact>
        Public Sub EditarUnApoyoDejaSuAlturaFuncionYArmadoEnLaLinea()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim editor As Form = Ventana("FEditarApoyo")
            AlMostrar(editor, Sub()
                                  ' Setting the combo's text to "Amarre" gives a function index of
                                  ' 1, as the assertion below expects.
                                  CType(Ctl(editor, "CBFuncion"), ComboBox).Text = "Amarre"
                                  CType(Ctl(editor, "CBArmado"), ComboBox).SelectedIndex = 3
                                  Ctl(editor, "TBAlturaUtil").Text = "20"
                                  Pulsar(editor, "BAceptar")
                              End Sub)
            ' The argument 1 matches the index later read from GetListadoApoyos, which is the
            ' support being edited.
            Assert.Equal(DialogResult.OK, CType(Ejecutar(editor, "ShowDialog", 1), DialogResult))
            ' The assertions read the line only after the modified supports have passed through
            ' FPlanos.ActualizarApoyosTrasEditarlos.
            Ejecutar(Ventana("FPlanos"), "ActualizarApoyosTrasEditarlos", Ejecutar(editor, "GetListadoApoyosModificados"))
            Assert.Equal(20.0, general.GetListadoApoyos(1).GetAltura)
            Assert.Equal(1, general.GetListadoApoyos(1).GetIndexFuncion)
            Assert.Equal(3, general.GetListadoApoyos(1).GetIndexArmado)
        End Sub

        <Fact>
        Public Sub UnaDenominacionRepetidaNoDejaAceptar()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim editor As Form = Ventana("FEditarApoyo")
            Dim habilitado As Boolean
            AlMostrar(editor, Sub()
                                  ' The padded " 3 " must still count as a repeat of an existing
                                  ' name for Aceptar to be disabled.
                                  Ctl(editor, "TBDenominacion").Text = " 3 "
                                  habilitado = Ctl(editor, "BAceptar").Enabled
                                  Pulsar(editor, "BCancelar")
                              End Sub)
            Ejecutar(editor, "ShowDialog", 1)
            Assert.False(habilitado)
            ' After Cancel, the middle support still carries its original name "2".
            Assert.Equal("2", general.GetListadoApoyos(1).GetDenominacion)
        End Sub

        <Fact>
        Public Sub UnaAlturaUtilVaciaSeRechazaConSuMensaje()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim editor As Form = Ventana("FEditarApoyo")
            Dim mensajes As List(Of String) = Nothing
            Dim fallo As Exception = Nothing
            AlMostrar(editor, Sub()
                                  Dim altura As Control = Ctl(editor, "TBAlturaUtil")
                                  altura.Text = ""
                                  ' Al dejar la casilla: su comprobación numérica y luego la de la altura mínima.
                                  Try
                                      ' The two checks run in the order the box's Leave runs them.
                                      ' Wrapping them in Try keeps an exception from being lost in
                                      ' the dialog's loop, so the test can assert on it.
                                      mensajes = MensajesAl(Sub()
                                                                Ejecutar(editor, "ValidarNumerico", altura, EventArgs.Empty)
                                                                Ejecutar(editor, "ValidarAlturaMinima", altura, EventArgs.Empty)
                                                            End Sub)
                                  Catch ex As Exception
                                      fallo = ex
                                  End Try
                                  Pulsar(editor, "BCancelar")
                              End Sub)
            Ejecutar(editor, "ShowDialog", 1)
            Assert.Null(fallo)
            ' Only the numeric check reports; with empty text, the minimum-height check must add
            ' no message and must not throw.
            Assert.Equal({"Valor inválido"}, mensajes.ToArray())
            ' Cancel leaves the original 14 m height untouched.
            Assert.Equal(14.0, general.GetListadoApoyos(1).GetAltura)
        End Sub

        <Fact>
        Public Sub OtraAlturaDelApoyoElegidoGuardaLaCimentacionDeEsaAltura()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            ElegirApoyoDelCatalogo(general)
            Dim editor As Form = Ventana("FEditarApoyo")
            AlMostrar(editor, Sub()
                                  ' Index 1 of the elected pole's heights is the 14 m row checked
                                  ' below.
                                  CType(Ctl(editor, "CBAlturaApoyoElegido"), ComboBox).SelectedIndex = 1
                                  Pulsar(editor, "BAceptar")
                              End Sub)
            Assert.Equal(DialogResult.OK, CType(Ejecutar(editor, "ShowDialog", 1), DialogResult))
            Ejecutar(Ventana("FPlanos"), "ActualizarApoyosTrasEditarlos", Ejecutar(editor, "GetListadoApoyosModificados"))
            ' La fila del catálogo FC del C-2000 de 14 m con k = 6: am 1,04 y hm 2,08.
            Dim apoyo As CApoyo = general.GetListadoApoyos(1)
            ' The chosen catalog row is found through the support's selected index into its table
            ' of selected poles.
            Dim elegido As DataRow = apoyo.GetDataTableApoyosSeleccionados.Rows(apoyo.GetIndexApoyoSeleccionado)
            Assert.Equal({14.0, 1.04, 2.08}, {CDbl(elegido("Altura Total")), CDbl(elegido("aFm")), CDbl(elegido("hFm"))})
        End Sub

        <Fact>
        Public Sub OtraAlturaDeUnApoyoElegidoSinNombreDeArmadoSeGuarda()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            Try
                ' The Finally below resets the in-memory catalog, because this run strips armado
                ' names from it.
                ElegirApoyoDelCatalogo(general, sinNombreDeArmado:=True)
                Dim editor As Form = Ventana("FEditarApoyo")
                Dim fallo As Exception = Nothing
                AlMostrar(editor, Sub()
                                      Try
                                          ' An exception raised by changing the height would
                                          ' surface inside the dialog's loop. It is kept here so
                                          ' that Assert.Null can report it.
                                          CType(Ctl(editor, "CBAlturaApoyoElegido"), ComboBox).SelectedIndex = 1
                                      Catch ex As Exception
                                          fallo = ex
                                      End Try
                                      Pulsar(editor, "BAceptar")
                                  End Sub)
                Assert.Equal(DialogResult.OK, CType(Ejecutar(editor, "ShowDialog", 1), DialogResult))
                Assert.Null(fallo)
                Ejecutar(Ventana("FPlanos"), "ActualizarApoyosTrasEditarlos", Ejecutar(editor, "GetListadoApoyosModificados"))
                Dim apoyo As CApoyo = general.GetListadoApoyos(1)
                Assert.Equal(14.0, CDbl(apoyo.GetDataTableApoyosSeleccionados.Rows(apoyo.GetIndexApoyoSeleccionado)("Altura Total")))
            Finally
                ' El catálogo se vuelve a cargar entero la próxima vez.
                GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.MSGBDElegirApoyos").GetField("ds_sgbd", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Nothing)
            End Try
        End Sub

        ''' <summary>
        ''' Al apoyo del medio, de 8 m de altura útil, le elige el catálogo entregado el C-2000 de 12 m; sinNombreDeArmado
        ''' quita antes a las filas del catálogo cargado en memoria su nombre de armado.
        ''' </summary>
        Private Shared Sub ElegirApoyoDelCatalogo(general As CGeneral, Optional sinNombreDeArmado As Boolean = False)
            ' The connection string below points the catalog at the database in the configuration
            ' folder that GetDirectorioConfiguracion returns.
            PrepararConfiguracion()
            GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.MConfiguracion").GetField("CONEXION_SGBD_APOYOS").SetValue(Nothing, "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & CStr(Ejecutar("MRestaurarGuardarConfiguraciones", "GetDirectorioConfiguracion")) & "DBMS_Apoyos_Evravel.mdb;")
            ' Loading must succeed, or the pole election below has no catalog.
            Assert.True(CBool(Ejecutar("MSGBDElegirApoyos", "CargarSGBDEnMemoria")))
            If sinNombreDeArmado Then
                ' The table name with empty filter strings returns the rows of the loaded
                ' selection table.
                Dim filas As DataRow() = CType(Ejecutar("MSGBDElegirApoyos", "EjecutarConsultaEnMemoria", "TABLA SELECCION", "", ""), DataRow())
                Array.ForEach(filas, Sub(f) f("Den armado") = DBNull.Value)
                ' AcceptChanges leaves the stripped rows in an unchanged state, as if loaded that
                ' way.
                filas(0).Table.AcceptChanges()
            End If
            ' The middle support is set to 8 m of useful height before the election.
            general.GetListadoApoyos(1).SetAltura(8, False)
            ' With the "C" series, the election result for 8 m must name C-2000-12.
            Assert.Contains("C-2000-12", general.ElegirApoyo(general.GetListadoApoyos(1), 0, 0, {"C"}, "", False))
        End Sub

    End Class

End Namespace
