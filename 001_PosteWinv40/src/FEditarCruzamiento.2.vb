Option Compare Text

Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

#Region "Refactor Herencia Clases"

#End Region

    'que queremos actualizar es el primer o segundo punto, porque es diferente la comprobacion de errores
    'en uno y otro caso

    'Estas tres variables serviran para saber si es necesario recalcular el punto origen. Dado que en lugar de hacer
    'esto al abrir el documento simultaneamente vamos a ejecutarlo cuando se intenta guardar este fichero solamente

    ''' <summary>
    ''' Edit mode. Shadows hides Form.Show, and every overload ends in a modal ShowDialog.
    ''' </summary>
    Public Shadows Sub Show(ByRef cruzamiento As CCruzMadre, ByVal longitudPlanta As Double, ByRef listaDenominacion As List(Of String), ByVal actualizarGUITrasSalir As Boolean)
        esCasoEdicionCruzamiento = True
        Me.actualizarGUITrasSalir = actualizarGUITrasSalir
        Me.cruzamiento = cruzamiento
        Me.longitudPlanta = longitudPlanta
        Me.listaDenominacion = listaDenominacion
        ' The combo boxes are filled before the crossing's values are loaded, because
        ' CargarDatosBasicos sets SelectedIndex from the stored cable type.
        CargarEstructuras()
        CargarDatosCruzamiento()
        ShowDialog()
    End Sub

    Public Shadows Sub Show(ByVal IDCruzNuevo As Integer, ByVal longitudPlanta As Double, ByRef listaDenominacion As List(Of String))
        esCasoEdicionCruzamiento = False
        cruzamiento = Nothing
        Me.IDCruzNuevo = IDCruzNuevo
        ' ResetearValores uses longitudPlanta for the upper limits, so it has to be assigned
        ' first.
        Me.longitudPlanta = longitudPlanta
        Me.listaDenominacion = listaDenominacion
        ' Structures must be loaded before ResetearValores, because it sets SelectedIndex on both
        ' combo boxes and that would fail on an empty list.
        CargarEstructuras()
        ResetearValores()
        ' Run after the reset so the empty name and the empty type-specific fields are flagged as
        ' soon as the dialog opens.
        ComprobarErrorEnDenominacion(TBDenominacion, Nothing)
        ComprobarErroresEnCamposParticulares()
        ShowDialog()
    End Sub

    'Permite actualizar las distancias de inicio y final de la anchura del cruzamiento que se va a crear 
    Public Shadows Sub Show(ByRef listaNodos As List(Of CPunto), ByVal distOrigen As Double, ByVal anchura As Double)
        'Si la longitud de la lista es mayor que uno se ha seleccionado un rango de nodos, en caso contratio 
        If listaNodos.Count() > 1 Then
            If CBTiposCruzamiento.SelectedIndex = 7 Then 'Si estamos creando un cruzamiento generico
                CargarNodosEntidadPlantaEnDataTable(listaNodos)

                TBDistOrigen.Text = distOrigen
                distOrigenBorder1 = distOrigen
                TBAnchuraCruzEnTrazado.Text = anchura

                'Comprobamos errores
                ComprobarErroresEnDGV()

                'Borramos la informacion pertinente de las variables utilizadas para crear el cruzamiento generico
                dataTableEntidadSeleccionadaEnPlanta = Nothing
                listaNodos.Clear()
            Else
                CargarNodosEntidadPlantaEnDataTable(listaNodos)
                ComprobarErroresEnDGV()

                ' Reference comparison with DSBorder1's table decides which border was just
                ' picked. Anything else, including DSBorder2's table, is handled as border 2 in
                ' the Else branch.
                If (dataTableEntidadSeleccionadaEnPlanta Is DSBorder1.Tables(0)) Then
                    TBDistOrigen.Text = distOrigen

                    If Not TBAnchuraCruz Is Nothing Then
                        ' Border 1's distance becomes the lower limit for the origin distance, and
                        ' border 2's becomes the upper limit.
                        valorMinimoDistOrigen = distOrigen
                        distOrigenBorder1 = distOrigen

                        If ControlErrores.GetError(LDGVBorder1) = "" And ControlErrores.GetError(LDGVBorder2) = "" Then
                            ' The along-route width is border 2 minus border 1. For example,
                            ' border 1 at 120.5 and border 2 at 135 give 14.5.
                            TBAnchuraCruzEnTrazado.Text = distOrigenBorder2 - distOrigen
                        Else
                            ' If either border list has an error, the width is shown as 0 rather
                            ' than a difference built from an invalid point.
                            TBAnchuraCruzEnTrazado.Text = 0
                        End If

                        If Not CBAnchura Is Nothing Then
                            If CBAnchura.Checked Then
                                ActualizarBorder2Automatico()
                            End If
                        End If
                    End If
                Else
                    If Not TBAnchuraCruz Is Nothing Then
                        valorMaximoDistOrigen = distOrigen
                        distOrigenBorder2 = distOrigen

                        If ControlErrores.GetError(LDGVBorder1) = "" And ControlErrores.GetError(LDGVBorder2) = "" Then
                            TBAnchuraCruzEnTrazado.Text = distOrigen - distOrigenBorder1
                        Else
                            TBAnchuraCruzEnTrazado.Text = 0
                        End If
                    End If

                End If
                'Borramos la informacion pertinente de las variables utilizadas para crear el cruzamiento generico
                dataTableEntidadSeleccionadaEnPlanta = Nothing
                listaNodos.Clear()
            End If
        End If
        ShowDialog()
    End Sub

    'Permite actualizar las distancias de los puntos del cruzamiento generico
    Public Shadows Sub Show(ByVal distPuntoOrigenPerfilTmp As Double)
        ' -1 means no point was picked on the profile, so the current values stay as they are.
        If distPuntoOrigenPerfilTmp <> -1 Then
            ' Rounded to two decimals, for example 123.456 to 123.46.
            distPuntoOrigenPerfilTmp = Math.Round(distPuntoOrigenPerfilTmp, 2)

            ' esPrimerPunto selects which generic point is updated. Only the first point also
            ' moves TBDistOrigen.
            If esPrimerPunto Then
                TBDistOrigen.Text = distPuntoOrigenPerfilTmp
                TBPrimerPuntoCruzGen.Text = distPuntoOrigenPerfilTmp
                ' The other point's text is converted to Double in this subtraction, so it has to
                ' hold a number. For example, a second point of 250 and a first of 180.25 give a
                ' width of 69.75.
                TBAnchuraEnTrazadoCruzGen.Text = TBSegundoPuntoCruzGen.Text - distPuntoOrigenPerfilTmp
            Else
                TBSegundoPuntoCruzGen.Text = distPuntoOrigenPerfilTmp
                TBAnchuraEnTrazadoCruzGen.Text = distPuntoOrigenPerfilTmp - TBPrimerPuntoCruzGen.Text
            End If
        End If
        ShowDialog()
    End Sub

    Private Sub CargarNodosEntidadPlantaEnDataTable(ByRef listaNodos As List(Of MClases_Genericas.CPunto))
        ' CargarNodosEntidadPlantaEnDataTable dereferences this field, so after it is set to
        ' Nothing below it must point to a border table again before the next selection is loaded.
        dataTableEntidadSeleccionadaEnPlanta.Clear()
        For Each x In listaNodos
            dataTableEntidadSeleccionadaEnPlanta.Rows.Add(x.GetX, x.GetY) 'Indicamos en el datatable las coordenadas de los puntos seleccionados
        Next

        If CBAnchuraCarretera.Checked Then
            ActualizarBorder2Automatico()
        Else 'Si no es automática dejamos la posibilidad de seleccionar de nuevo otro punto 2
            BSeleccionarPolilinea2.Enabled = True 'Debemos habilitarlo, lo hemos inhabilitado tras seleccionar el segundo punto anteriormente
        End If
    End Sub

    Private Sub VaciarDataSet()
        DSBorder1.Clear()
        DSBorder2.Clear()
        ' Rechecked after clearing so the border error labels match the empty tables.
        ComprobarErroresEnDGV()
    End Sub

    Private Sub CargarEstructuras()
        ' Cleared first because this runs on every Show call, and the items would otherwise
        ' repeat.
        CBTiposCruzamiento.Items.Clear()
        ' Each item's position equals its crossing type number, because items are added in order
        ' from 0. Code that compares SelectedIndex with type numbers depends on this.
        For i = 0 To TIPOS_CRUZAMIENTOS.Count() - 1
            CBTiposCruzamiento.Items.Add(ObtenerNombreTipoCruzamiento(i))
        Next


        CBTipoCableLineaExistenteLinElect.Items.Clear()


        For i = 0 To TIPOS_CABLES.Count() - 1
            CBTipoCableLineaExistenteLinElect.Items.Add(TIPOS_CABLES(i))
        Next

        ' Under Mono the selected index survives Items.Clear and moves as items are added, so it is cleared first.
        DUDNumeroCablesTierraLinElect.SelectedIndex = -1
        DUDNumeroCablesTierraLinElect.Items.Clear()
        ' Filling in reverse puts NUMERO_CABLES_TIERRA(0) at the last index, which is why
        ' ResetearValores selects Count - 1. With three values, index 2 holds
        ' NUMERO_CABLES_TIERRA(0).
        For i = (NUMERO_CABLES_TIERRA.Count() - 1) To 0 Step -1
            DUDNumeroCablesTierraLinElect.Items.Add(NUMERO_CABLES_TIERRA(i))
        Next

        'Asignamos el tamaño maximo de la denominacion del cruzamiento 
        TBDenominacion.MaxLength = 50
    End Sub

    'Funcion que nos permtira cargar el datagridview con los dos borders del cruzamiento
    Private Sub CargarDataSet(ByVal tipo As Integer)
        ' In new mode cruzamiento is Nothing, so both border tables stay empty.
        If Not cruzamiento Is Nothing Then
            'Recorremos la lista de borders del cruzamiento y los incluimos en el Data Set
            For Each x As MClases_Genericas.CPunto In cruzamiento.GetBorder1Tmp
                DSBorder1.Tables(0).Rows.Add(x.GetX, x.GetY)
            Next

            'Si el tipo de cruzamiento es telecomunicaciones no cargamos el segundo border
            Select Case tipo
                ' Only these types get border 2 rows. Types 0, 1, 6 and 7 keep border 1 only.
                Case 2, 3, 4, 5, 8, 9 'Si el tipo es carretera, canada, ferro no electrificado, ferro electrificado, rio o generico
                    'Recorremos la lista de borders del cruzamiento y los incluimos en el Data Set
                    For Each x As MClases_Genericas.CPunto In cruzamiento.GetBorder2Tmp
                        DSBorder2.Tables(0).Rows.Add(x.GetX, x.GetY)
                    Next
            End Select
        End If
    End Sub

    Private Sub ResetearValores()
        ' Si se accede en modo "Nuevo" se resetean los valores
        Dim ZERO As String = "0"
        Dim VACIO As String = ""
        ' Every assignment below happens between this call and HabilitarEventosNecesarios at the
        ' end. An early exit in between would leave the two calls unpaired.
        EliminarEventosNoNecesarios() 'Sin esto nos vamos a cargar todo. Es UNA CHAPUZA

        CBTiposCruzamiento.Enabled = True

        ' Si no se ha seleccionado ningún cruzamiento se selecciona por defecto el tipo de índice 2
        CBTiposCruzamiento.SelectedIndex = 2

        ' Vaciar textbox
        TBDenominacion.Text = VACIO
        TBDistOrigen.Text = ZERO
        TBDistMinHor.Text = ZERO
        TBdistMinVert.Text = ZERO
        CBTipoCableLineaExistenteLinElect.SelectedIndex = 0
        DUDNumeroCablesTierraLinElect.SelectedIndex = NUMERO_CABLES_TIERRA.Count() - 1
        TBAlturaMaximaExistenteLinElect.Text = ZERO
        TBAlturaMinimaExistLinElect.Text = ZERO
        TBSeparacionEjeCableTierraLinElect.Text = ZERO
        TBDistMinVertHiloTierraLinElecMayLinElect.Text = ZERO
        TBMaximaSepconductorEjeApoyoLinElect.Text = ZERO
        TBAlturaMaxLinTelecomunicacion.Text = ZERO
        TBAlturaMinLinTelecomunicacion.Text = ZERO
        ' Width boxes start empty, while the along-route widths start at 0.
        TBAnchuraCarretera.Text = VACIO
        TBAnchuraCarreteraEnTrazado.Text = ZERO
        CBAnchuraCarretera.Checked = False
        TBAnchuraCanada.Text = VACIO
        TBAnchuraCanadaEnTrazado.Text = ZERO
        CBAnchuraCanada.Checked = False
        TBAnchuraFerroNOElectrificado.Text = VACIO
        TBAnchuraFerroNOElectrificadoEnTrazado.Text = ZERO
        CBAnchuraFerroNOElectrificado.Checked = False
        TBAnchuraFerroElectrificado.Text = VACIO
        TBAnchuraFerroElectrificadoEnTrazado.Text = ZERO
        CBAnchuraFerroElectrificado.Checked = False
        TBAlturaMaxFerroElectrificado.Text = ZERO
        TBAlturaMinTeleferico.Text = ZERO
        TBAlturaMaxTeleferico.Text = ZERO

        CBEsCubiertaAccesibleEdificio.Checked = False
        TBAnchuraEdificioEnTrazado.Text = ZERO
        TBAlturaMaximaBajoLineaEdificio.Text = ZERO
        TBAnchuraRio.Text = VACIO
        CBAnchuraRio.Checked = False
        TBAnchuraRioEnTrazado.Text = ZERO
        TBAnchuraEnTrazadoCruzGen.Text = ZERO
        TBPrimerPuntoCruzGen.Text = ZERO
        TBSegundoPuntoCruzGen.Text = ZERO

        'Reiniciamos el angulo de la linea
        FAnguloLinea.TBAngulo.Text = 90.0

        'Vaciamos el data set
        VaciarDataSet()

        ' Reiniciamos el modo de insertar borders como el que estaba por defecto
        Dim numeroRB As Integer = -1 'Por defecto el manual
        Select Case numeroRB
            Case 0
                RBSeleccionar.Checked = False ' En caso de que ya lo estuviera activado
                RBSeleccionar.Checked = True
            Case 1
                RBLinea.Checked = False ' En caso de que ya lo estuviera activado
                RBLinea.Checked = True
            Case 2
                RBCirculoIzq.Checked = False
                RBCirculoIzq.Checked = True
            Case 3
                RBCirculoDer.Checked = False
                RBCirculoDer.Checked = True
            Case Else
                ' Setting False first makes the next True an actual change, so CheckedChanged runs
                ' even if this button was already selected.
                RBManual.Checked = False ' En caso de que ya lo estuviera activado
                RBManual.Checked = True
        End Select
        'Reiniciamos las variables de los valores minimos para la distOrigen
        valorMinimoDistOrigen = 0
        valorMinimoDistOrigenCruzGen = 0
        distOrigenBorder1 = 0

        ' The limits start at the whole route, so a new border can lie anywhere from 0 to
        ' longitudPlanta. A 1500 m route accepts 0 to 1500.
        valorMaximoDistOrigen = longitudPlanta
        valorMaximoDistOrigenCruzGen = longitudPlanta
        distOrigenBorder2 = longitudPlanta

        distPuntoOrigenTmpCruz = 0
        distPuntoOrigenTmpCruzGen = 0
        distPuntoOrigenTmpCruzEdificio = 0

        contenidoAnchuraTmpCruz = 0
        contenidoAnchuraEnTrazadoTmpCruz = 0
        contenidoAnchuraTmpCruzEdificio = 0
        contenidoAnchuraTmpCruzGen = 0

        ' A new crossing has no stored origin yet, so all three origins are marked for
        ' recalculation.
        recalcularPuntoOrigenTmpCruz = True
        recalcularPuntoOrigenTmpCruzGen = True
        recalcularPuntoOrigenTmpCruzEdificio = True

        HabilitarEventosNecesarios()
    End Sub

    ''' <summary>
    ''' If no crossing is passed, the form's own crossing is used. One of the two must be set, or
    ''' GetTipoCruzamiento fails.
    ''' </summary>
    Private Sub CargarDatosBasicos(Optional ByVal cruzamiento = Nothing)
        Dim tipo
        If (cruzamiento Is Nothing) Then
            cruzamiento = Me.cruzamiento
        End If
        tipo = cruzamiento.GetTipoCruzamiento()

        If tipo = 0 Then
            TBSeparacionEjeCableTierraLinElect.Text = cruzamiento.GetSeparacionEjeCableTierra()
            DUDNumeroCablesTierraLinElect.Text = cruzamiento.GetNumeroCableTierra()
            ' The stored cable type must be a valid index into TIPOS_CABLES.
            CBTipoCableLineaExistenteLinElect.SelectedIndex = cruzamiento.GetTipoCableMasAltoLineaExistente()
            TBAlturaMinimaExistLinElect.Text = cruzamiento.GetAlturaMinima()
            TBAlturaMaximaExistenteLinElect.Text = cruzamiento.GetAlturaMaxima()
            TBMaximaSepconductorEjeApoyoLinElect.Text = cruzamiento.GetMaxSeparacionCondEjeApoyo()
            TBDistMinVertHiloTierraLinElecMayLinElect.Text = cruzamiento.GetDistMinVertHiloTierra()

            ' Types without a width box set TBAnchuraCruz to Nothing. The border-picking Show
            ' overload checks this and skips all width and limit updates.
            TBAnchuraCruz = Nothing
            TBAnchuraCruzEnTrazado = Nothing

        ElseIf tipo = 1 Then
            TBAlturaMaxLinTelecomunicacion.Text = cruzamiento.GetAlturaMaxima()
            TBAlturaMinLinTelecomunicacion.Text = cruzamiento.GetAlturaMinima()

            TBAnchuraCruz = Nothing
            TBAnchuraCruzEnTrazado = Nothing

        ElseIf tipo = 2 Then
            ' The shared fields point at this type's own controls. Later code works only through
            ' these fields, so each type branch has to set them.
            TBAnchuraCruz = TBAnchuraCarretera
            Lanchura = LAnchuraCarretera
            CBAnchura = CBAnchuraCarretera
            TBAnchuraCruzEnTrazado = TBAnchuraCarreteraEnTrazado

        ElseIf tipo = 3 Then
            TBAnchuraCruz = TBAnchuraCanada
            Lanchura = LAnchuraCanada
            CBAnchura = CBAnchuraCanada
            TBAnchuraCruzEnTrazado = TBAnchuraCanadaEnTrazado

        ElseIf tipo = 4 Then
            TBAnchuraCruz = TBAnchuraFerroNOElectrificado
            Lanchura = LAnchuraFerroNOElectificado
            CBAnchura = CBAnchuraFerroNOElectrificado
            TBAnchuraCruzEnTrazado = TBAnchuraFerroNOElectrificadoEnTrazado

        ElseIf tipo = 5 Then
            TBAnchuraCruz = TBAnchuraFerroElectrificado
            Lanchura = LAnchuraFerroElectrificado
            CBAnchura = CBAnchuraFerroElectrificado
            TBAnchuraCruzEnTrazado = TBAnchuraFerroElectrificadoEnTrazado

            TBAlturaMaxFerroElectrificado.Text = cruzamiento.GetAlturaMaximaConductorLinea()

        ElseIf tipo = 6 Then
            TBAlturaMaxTeleferico.Text = cruzamiento.GetAlturaMaxima()
            TBAlturaMinTeleferico.Text = cruzamiento.GetAlturaMinima()

            TBAnchuraCruz = Nothing
            TBAnchuraCruzEnTrazado = Nothing

        ElseIf tipo = 7 Then
            ' A building has an along-route width but no width box or automatic checkbox, so the
            ' width is only taken from the picked borders.
            TBAnchuraCruzEnTrazado = TBAnchuraEdificioEnTrazado
            TBAnchuraCruz = Nothing
            Lanchura = LAnchuraEdificio

            CBEsCubiertaAccesibleEdificio.Checked = cruzamiento.GetEsCubiertaAccesible()
            TBAlturaMaximaBajoLineaEdificio.Text = cruzamiento.GetAlturaMaximaBajoLaLinea()

        ElseIf tipo = 8 Then
            TBAnchuraCruz = TBAnchuraRio
            Lanchura = LAnchuraRio
            CBAnchura = CBAnchuraRio
            TBAnchuraCruzEnTrazado = TBAnchuraRioEnTrazado

        ElseIf tipo = 9 Then
            ' The generic crossing has no automatic width checkbox, so CBAnchura is Nothing and
            ' the Show overload never calls ActualizarBorder2Automatico for it.
            TBAnchuraCruzEnTrazado = TBAnchuraEnTrazadoCruzGen
            Lanchura = LAnchuraCruzGen
            CBAnchura = Nothing
            TBAnchuraCruz = Nothing
        End If

        ' The minimum distances are loaded for every crossing type.
        TBDistMinHor.Text = cruzamiento.GetDistMinHor()
        TBdistMinVert.Text = cruzamiento.GetDistMinVert()
    End Sub

End Class
