Option Compare Text

Imports MClases_Genericas

Partial Public Class FListadoApoyos
    Inherits System.Windows.Forms.Form

    Private Sub GuardarYActualizar()
        Dim varElemento As CApoyo
        Dim varAngulo As Double
        Dim varCoeficienteProgreso As Double
        Dim varElementoSeguro As CPuntoCable

        FControladorMDI.VisibilidadProgresoBarraEstado(True)
        Me.Opacity = 0
        varElemento = Nothing
        ' The loop fills the progress bar from 0 to 70 and the steps after it cover 70 to 100.
        ' With 35 rows each row adds 2, so row index 9 shows 20.
        varCoeficienteProgreso = 70 / DGVApoyos.Rows.Count ' lo dividimos por el número y metros maximos de la barra
        For varIndex As Integer = 0 To DGVApoyos.Rows.Count - 1
            ' Grid row i is matched to pole i of the list, so the grid must keep the list's order
            ' and row count.
            varElemento = General.GetListadoApoyos().Item(varIndex)
            varElemento.SetDenominacion(Trim(DGVApoyos.Rows(varIndex).Cells(0).Value))

            FControladorMDI.AsignarProgresoBarraProgreso(String.Format(PASOS_GUARDANDO_LISTADO_APOYOS(0), varElemento.GetDenominacion()), Math.Round(((varIndex + 1) * varCoeficienteProgreso), 0))
            If General.EsModoNL Then
                varElemento.SetIndexTipoYFuncionApoyoNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows(varIndex).Cells(1).Value))
            Else
                varElemento.SetIndexFuncion(Array.IndexOf(FUNCIONES_APOYOS, DGVApoyos.Rows(varIndex).Cells(1).Value))
            End If

            varElemento.SetIndexSeguridad(Array.IndexOf(SEGURIDAD_APOYOS, DGVApoyos.Rows(varIndex).Cells(2).Value))
            If RBConservarTerreno.Checked Then 'si se ha seleccionado que se conserve distancia suelo
                varElemento.SetAltura(ObtenerAlturaConductorSegunConfigUsuario(varIndex), Not (hayQueResetearApoyosElegidos)) 'sacamos la altura que tiene el conductor
            Else 'si por el contrario no se conserva distancia suelo calculamos su altura usando la cota actual del conductor
                ' This reads the function index set just above, so assigning the function has to
                ' come before this check.
                If (General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior() AndAlso varElemento.GetIndexFuncion() = 0) Then

                    ' The first node's Z is worked back from the second node's Z. For example,
                    ' second node Z 120, height cell 15 and suspension length 1.2 give 120 - 15 +
                    ' 1.2 = 106.2.
                    varElemento.SetCoordenadasPrimerNodoPerfil(varElemento.GetPrimerNodo().GetX(), varElemento.GetSegundoNodo().GetZ - DGVApoyos.Rows(varIndex).Cells(4).Value + varElemento.GetLSuspMaxima(False))
                    If varElemento.GetPuntoTopograficoTrazado IsNot Nothing Then
                        ' This keeps the plan trace point on the same coordinates as the profile
                        ' node. It is skipped when the pole has no trace point.
                        varElemento.GetPuntoTopograficoTrazado().GetCoordenadas.CopiarDe(varElemento.GetPrimerNodo())
                    End If
                    'la altura a la que está ahora el apoyo que suspende es la de la cota actual + único aislador +le restamos la separacion conductor suspendido / conductor portante y obtenemos la altura del apoyo que sostiene
                    varElemento.SetAltura(DGVApoyos.Rows(varIndex).Cells(4).Value - varElemento.GetLSuspMaxima(False), Not (hayQueResetearApoyosElegidos))
                Else
                    varElemento.SetCoordenadasPrimerNodoPerfil(varElemento.GetPrimerNodo().GetX(), varElemento.GetSegundoNodo().GetZ - DGVApoyos.Rows(varIndex).Cells(4).Value)
                    If varElemento.GetPuntoTopograficoTrazado IsNot Nothing Then
                        varElemento.GetPuntoTopograficoTrazado().GetCoordenadas.CopiarDe(varElemento.GetPrimerNodo())
                    End If
                    varElemento.SetAltura(DGVApoyos.Rows(varIndex).Cells(4).Value, Not (hayQueResetearApoyosElegidos))
                End If
            End If
            If General.EsModoDatosVano Then
                varAngulo = DGVApoyos.Rows(varIndex).Cells(3).Value
                ' The conversion to deflection uses the angle unit as entered, so it must run
                ' before the centesimal value is turned into sexagesimal.
                If Not General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio() Then
                    varAngulo = MFuncionesGenericas.ComprendidoADesvio(General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal(), varAngulo)
                End If
                If Not General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal() Then
                    varAngulo = MFuncionesGenericas.CentASexag(varAngulo)
                End If
                ' The stored deflection is in sexagesimal degrees, so the comparison only holds
                ' after both conversions above.
                If varElemento.GetAnguloSexDesvio() <> varAngulo AndAlso varElemento.GetPuntoTopograficoTrazado IsNot Nothing Then  'Si se ha modificado el ángulo de desvío
                    varElemento.GetPuntoTopograficoTrazado().SetAnguloSexagDesvio(varAngulo)

                    ' Actualizar anular anterior del apoyo
                    If varIndex <> 0 Then   ' El primero no tiene cable por delante
                        For Each varElementoSeguro In varElemento.GetVectorPuntosCable
                            ' Half the deflection goes to each side of the pole. A 30° deflection
                            ' sets 15° before and 15° after.
                            varElementoSeguro.SetAnguloAnterior(varAngulo / 2R)
                        Next
                    End If

                    ' Actualizar anglo posterior del apoyo
                    If varIndex <> DGVApoyos.Rows.Count - 1 Then   ' El último no tiene cable por detrás
                        For Each varElementoSeguro In varElemento.GetVectorPuntosCable
                            varElementoSeguro.SetAnguloPosterior(varAngulo / 2R)
                        Next
                    End If
                End If
            End If
            ' The stored value is only overwritten when its rounded-up two-decimal form differs
            ' from the cell, so an untouched value keeps its full precision.
            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetA(), 2) <> DGVApoyos.Rows(varIndex).Cells(9).Value Then
                varElemento.SetA(DGVApoyos.Rows(varIndex).Cells(9).Value)
            End If

            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetB(), 2) <> DGVApoyos.Rows(varIndex).Cells(10).Value Then
                varElemento.SetB(DGVApoyos.Rows(varIndex).Cells(10).Value)
            End If

            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetC(), 2) <> DGVApoyos.Rows(varIndex).Cells(11).Value Then
                varElemento.SetC(DGVApoyos.Rows(varIndex).Cells(11).Value)
            End If

            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetG(), 2) <> DGVApoyos.Rows(varIndex).Cells(12).Value Then
                varElemento.SetG(DGVApoyos.Rows(varIndex).Cells(12).Value)
            End If

            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetH(), 2) <> DGVApoyos.Rows(varIndex).Cells(13).Value Then
                varElemento.SetH(DGVApoyos.Rows(varIndex).Cells(13).Value)
            End If

            If MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(varElemento.GetJ(), 2) <> DGVApoyos.Rows(varIndex).Cells(14).Value Then
                varElemento.SetJ(DGVApoyos.Rows(varIndex).Cells(14).Value)
            End If
            varElemento.SetCumplirAnguloProteccion(DGVApoyos.Rows(varIndex).Cells(15).Value)

            ' This runs after height and angles are set, because the cable points are placed from
            ' them.
            varElemento.ActualizarCoordenadasPuntosCables(False)
            If hayQueResetearApoyosElegidos Then
                varElemento.ResetearApoyosElegidos(False)
            End If
        Next
        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_GUARDANDO_LISTADO_APOYOS(1), 70) '1/5 de paso
        ' A pole changed between function 0 and any other function changes the sections, so every
        ' head and catenary is removed before being rebuilt.
        If hayQueCalcularCantones Then
            FPlanos.GetPerfil().EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
            FPlanos.GetPlanta().EliminarTodasLasCatenarias()
        End If
        FPlanos.GetPerfil().CrearOActualizarCabezaYCatenariasTodosApoyos()

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_GUARDANDO_LISTADO_APOYOS(2), 80) '2/5 de paso

        FPlanos.GetPerfil.ActualizarDistMinCatenariaDerechaTodosapoyos(False, True)

        FPlanos.GetPerfil.ComprobarDistanciasCatenariasApoyos(False)

        FPlanos.GetPerfil.CalcularInterseccionCatenariasApoyosConCruzLineas(False)

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_GUARDANDO_LISTADO_APOYOS(3), 90) '3/5 de paso
        If General.EsModoDatosVano Then
            FPlanos.GetPlanta().ActualizarTrazadoPlantaTrasModListadoVanosOApoyos()
            FPlanos.SincronizarPlanos(0, True)
            ' The chosen option is remembered and restored the next time the form is shown.
            If RBconservarN.Checked Then
                RBconservar = RBconservarN
            Else
                RBconservar = RBConservarTerreno
            End If

        End If

        FPlanos.ZoomTodo(Nothing)

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_GUARDANDO_LISTADO_APOYOS(4), 100) 'Paso final

        FControladorMDI.VisibilidadProgresoBarraEstado(False)

    End Sub

    ''' <summary>
    ''' Subrutina que calcula n de los apoyos y lo muestra en el listado
    ''' </summary>
    ''' <param name="posApoyo">Identificador del apoyo en el listado de apoyos</param>
    Public Sub CalcularNEnApoyo(ByVal posApoyo As Integer, Optional ByVal aplicarNEnLaterales As Boolean = True)
        Me.DGVApoyos.EndEdit()
        Dim distanciaAbsoluta As Double
        Dim vanoPosterior As Double
        Dim vanoAnterior As Double
        Dim varApoyo As CApoyo = General.GetListadoApoyos().Item(posApoyo)
        ' n is the sum of the conductor slopes on both sides. With conductor 100 here, 98 before
        ' and 97 after, and spans of 200 and 150: (100-98)/200 + (100-97)/150 = 0.03.
        distanciaAbsoluta = General.GetListadoApoyos().Item(posApoyo).GetPrimerNodo().GetZ() + ObtenerAlturaConductorSegunConfigUsuario(posApoyo)
        Select Case posApoyo
            ' The first pole reads pole 1, so at least two poles are needed.
            Case 0
                vanoPosterior = General.GetListadoApoyos().Item(1).GetPrimerNodo().GetZ() + ObtenerAlturaConductorSegunConfigUsuario(1)
                Me.DGVApoyos.Rows(posApoyo).Cells(8).Value = Math.Round((distanciaAbsoluta - vanoPosterior) / varApoyo.GetCatenariaDER(-2).GetVano(), 4)
                If aplicarNEnLaterales Then
                    'La n=0 no tiene valor negativo ni positivo. por lo tanto no se tiene en cuenta
                    'Si no posee cable anterior, hacemos unicamente la del posterior (MAXIMO VANO CABLE COND)
                    'Redondeamos a 4 decimales
                    CalcularNEnApoyo(1, False)
                End If
            Case Me.DGVApoyos.Rows.Count - 1
                vanoAnterior = General.GetListadoApoyos().Item(posApoyo - 1).GetPrimerNodo().GetZ() + ObtenerAlturaConductorSegunConfigUsuario(posApoyo - 1)
                Me.DGVApoyos.Rows(posApoyo).Cells(8).Value = Math.Round(-(vanoAnterior - distanciaAbsoluta) / varApoyo.GetCatenariaIZQ(-2).GetVano(), 4)
                If aplicarNEnLaterales Then
                    'Si no posee apoyo posterior, hacemos unicamente la del anterior
                    CalcularNEnApoyo(posApoyo - 1, False)
                End If
            Case Else
                vanoAnterior = General.GetListadoApoyos().Item(posApoyo - 1).GetPrimerNodo().GetZ() + ObtenerAlturaConductorSegunConfigUsuario(posApoyo - 1)
                vanoPosterior = General.GetListadoApoyos().Item(posApoyo + 1).GetPrimerNodo().GetZ() + ObtenerAlturaConductorSegunConfigUsuario(posApoyo + 1)
                Me.DGVApoyos.Rows(posApoyo).Cells(8).Value = Math.Round(-(vanoAnterior - distanciaAbsoluta) / varApoyo.GetCatenariaIZQ(-2).GetVano() + _
                                                                        (distanciaAbsoluta - vanoPosterior) / varApoyo.GetCatenariaDER(-2).GetVano(), 4)
                If aplicarNEnLaterales Then
                    CalcularNEnApoyo(posApoyo - 1, False)
                    CalcularNEnApoyo(posApoyo + 1, False)
                End If
        End Select
        Me.DGVApoyos.EndEdit()
    End Sub

    Public Function GetHayQueCalcularCantones() As Boolean
        GetHayQueCalcularCantones = hayQueCalcularCantones
    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Commits the cell being edited so the checks and the save read its final value.
        Me.DGVApoyos.EndEdit()
        ' Mono's grid raises no RowValidating: each row's heights are bounded and checked here.
        If Not MFuncionesGenericas.FilasValidas(DGVApoyos, 0, AddressOf DGVApoyos_Validating) Then Exit Sub
        ' Si las zonas anteriores y las modificadas no coinciden exigimos ud. avise que se van a borrar cantones
        If VerificarZonasCantones() Then
            ' This has to run before the save, which reads the flag to decide whether sections are
            ' rebuilt.
            hayQueCalcularCantones = ComprobarSiHayQueRecalcularCantones()

            'Comenzar a guardar
            GuardarYActualizar()

            'Si todas las coinciciones son correctas guardamos los datos
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function ComprobarSiHayQueRecalcularCantones() As Boolean
        Dim indiceFuncionAnterior As Integer
        Dim indiceFuncionActual As Integer
        ' The snapshot and the current table are compared row by row, so they must have the same
        ' rows in the same order.
        For indiceFila As Integer = 0 To (dataTableClonada.Rows.Count - 1)
            If General.EsModoNL() Then
                indiceFuncionAnterior = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(dataTableClonada.Rows(indiceFila)(1))).GetFuncion()
                indiceFuncionActual = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DSApoyos.Tables(0).Rows(indiceFila)(1))).GetFuncion()
            Else
                indiceFuncionAnterior = Array.IndexOf(FUNCIONES_APOYOS, dataTableClonada.Rows(indiceFila)(1))
                indiceFuncionActual = Array.IndexOf(FUNCIONES_APOYOS, DSApoyos.Tables(0).Rows(indiceFila)(1))
            End If
            ' Only a switch to or from function 0 counts. A change between two non-zero functions
            ' does not need the sections recalculated.
            If (indiceFuncionAnterior = 0 AndAlso indiceFuncionActual <> 0) OrElse (indiceFuncionAnterior <> 0 AndAlso indiceFuncionActual = 0) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function VerificarZonasCantones() As Boolean
        Dim zonaBase As Integer
        Dim Verificar As Boolean = True

        ' Almacenamos la zona actual
        If DGVApoyos.Rows.Count > 0 Then
            zonaBase = General.GetListadoApoyos.Item(0).GetCatenariaDER(-2).GetIndexZona()
            Dim varIndex As Integer = 1
            Dim varIndexCanton As Integer = 1
            Dim varCodigo() As String = If(General.EsModoNL(), FUNCIONES_APOYOS_NL, FUNCIONES_APOYOS)

            If General.EsModoNL Then
                ' The first and last poles are skipped. Each pole with a non-zero function starts
                ' a new section, and its right catenary zone becomes the base for the section.
                While Verificar AndAlso varIndex < DGVApoyos.Rows.Count - 1
                    If General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows(varIndex).Cells(1).Value)).GetFuncion() <> 0 Then
                        ' la función del apoyo es un anclaje por lo que la zona deberá ser la misma que la actual.
                        zonaBase = General.GetListadoApoyos.Item(varIndex).GetCatenariaDER(-2).GetIndexZona
                        varIndexCanton += 1
                    ElseIf zonaBase <> General.GetListadoApoyos().Item(varIndex).GetCatenariaDER(-2).GetIndexZona Then
                        ' La función del apoyo no es anclaje en este caso por lo que la zona del apoyo debe ser la misma que la del cantón anterior
                        MsgBox(String.Format("El {0}º cantón no se corresponde con una única zona.", varIndexCanton), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en función apoyo / cantón")
                        Verificar = False
                    End If
                    varIndex += 1
                End While
            Else
                Do While Verificar AndAlso varIndex < (Me.DGVApoyos.Rows.Count - 1)
                    If Array.IndexOf(varCodigo, Me.DGVApoyos.Rows(varIndex).Cells(1).Value) <> 0 Then
                        ' la función del apoyo es un anclaje por lo que la zona deberá ser la misma que la actual.
                        zonaBase = General.GetListadoApoyos.Item(varIndex).GetCatenariaDER(-2).GetIndexZona
                        varIndexCanton += 1
                    ElseIf zonaBase <> General.GetListadoApoyos.Item(varIndex).GetCatenariaDER(-2).GetIndexZona Then
                        ' La función del apoyo no es anclaje en este caso por lo que la zona del apoyo debe ser la misma que la del cantón anterior
                        MsgBox(String.Format("El {0}º cantón no se corresponde con una única zona.", varIndexCanton), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en función apoyo / cantón")
                        Verificar = False
                    End If
                    varIndex += 1
                Loop
            End If
        End If

        Return Verificar
    End Function

    Private Sub BRenumerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRenumerar.Click
        Dim varIdentificador As Integer
        Dim varIndex As Integer
        ' Función que se llama al pulsar el botón "Renumerar apoyos" y que se encarga de cambiar los identificadores en la tabla
        ' por números consecutivos a partir de uno dado por el operador.
        If FNumerarApoyos.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The text is converted to Integer implicitly, so a non-numeric entry throws.
            varIdentificador = FNumerarApoyos.TBPrimerIdentificador.Text
            If FNumerarApoyos.RBAscendente.Checked Then
                ' Recorremos el grid hacia abajo
                For varIndex = 0 To Me.DGVApoyos.Rows.Count - 1
                    ' Ponemos el identificador
                    Me.DGVApoyos.Rows(varIndex).Cells(0).Value = varIdentificador
                    ' Incrementamos el identificador
                    varIdentificador += 1
                Next
            Else
                ' Descending numbering can reach zero or negative values. Starting at 3 with 5
                ' rows gives 3, 2, 1, 0, -1.
                For varIndex = 0 To Me.DGVApoyos.Rows.Count - 1
                    ' Ponemos el identificador
                    Me.DGVApoyos.Rows(varIndex).Cells(0).Value = varIdentificador
                    ' Decrementamos el identificador
                    varIdentificador -= 1
                Next
            End If
            seHaRenumerado = True
        End If
    End Sub

    Private Sub FListadoApoyos_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Brings the form back after the save set its opacity to 0.
        Me.Opacity = 100
        'cargar apoyos
        Me.DSApoyos.Clear()

        Cargar()

        ' Outside span data mode the ground-clearance option is forced on and both options are
        ' locked.
        If Not General.EsModoDatosVano() Then
            Me.RBConservarTerreno.Checked = True
            Me.RBconservarN.Enabled = False
            Me.RBConservarTerreno.Enabled = False
        Else
            Me.RBconservarN.Enabled = True
            Me.RBConservarTerreno.Enabled = True
            ' On the first show the option comes from the reference elevation setting. Later shows
            ' reuse the option saved at the last save.
            If RBconservar Is Nothing Then
                If General.GetConfiguracionGeneral.GetCotaRefApoyo_EsAGrapa() Then
                    Me.RBconservarN.Checked = True
                Else
                    Me.RBConservarTerreno.Checked = True
                End If

            Else
                RBconservar.Checked = True
            End If
        End If

        If DGVApoyos.Rows.Count > 0 Then
            DGVApoyos.CurrentCell = DGVApoyos.Rows(0).Cells(1)
        End If

        ' With no poles, both buttons stay disabled, so renumbering and saving never run on an
        ' empty list.
        If (General.GetListadoApoyos.Count > 0) Then
            BRenumerar.Enabled = True
            BAceptar.Enabled = True
        Else
            BRenumerar.Enabled = False
            BAceptar.Enabled = False
        End If
        Me.DGVApoyos.Select()
    End Sub

End Class
