' Edits one support from the general list through a working clone. ShowDialog resets the map of
' clones, rebuilds the list of trimmed denominations and calls Cargar. Cargar detaches every
' handler, takes the clone already kept for that position or makes a new one, fills the controls
' and then reattaches the handlers. The handlers for family, denomination, armado denomination and
' height keep those combo boxes consistent with the clone's table of selectable supports. While
' they repopulate the boxes, they switch off their own handlers and the controls so that
' programmatic changes do not fire them again. Option Compare Text makes = and <> string
' comparisons in this file case-insensitive, but String.Equals still compares exactly.
Option Compare Text

Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.Common
Imports MapWinGIS
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MConstantes

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by ActualizarListadoDenominaciones with the trimmed denomination of every support in
    ''' the general list, and rebuilt on each ShowDialog.
    ''' </summary>
    Dim listaDenominacionApoyos As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Both start at -1, which lies outside any valid combo box index.
    ''' </summary>
    Dim indexFuncionOTipoNL_OLD As Integer = -1
    Dim indexSeguridad_OLD As Integer = -1

    Dim cantonIzq As CCanton = Nothing
    Dim cantonDer As CCanton = Nothing
    Dim esPrimeraVez As Boolean = True
    Dim valorContraPesoPuntoCableTmp As Double = 0.0
    Dim nombreConductorTmp As String = ""

    Dim eliminandoPuntoCable As Boolean = False

    Dim listaValoresNiveles As List(Of Double) = New List(Of Double)
    Dim listaCoordenadasCabeza As List(Of CCoordenadasCabezaApoyo) = New List(Of CCoordenadasCabezaApoyo)
    Dim listaAlturasUtiles As List(Of Double) = New List(Of Double)

    ''' <summary>
    ''' Clones edited during the current dialog session, keyed by position in the general list.
    ''' ShowDialog clears it, so each session starts from fresh clones.
    ''' </summary>
    Dim listadoApoyosModificados As SortedList(Of Integer, CApoyo) = New SortedList(Of Integer, CApoyo)
    Dim cargarAlturaApoyoElegidoAlInicio As Boolean = True

    ''' <summary>
    ''' FromArgb with three components builds an opaque colour from the configured red, green and
    ''' blue values. The brush is created once per form instance.
    ''' </summary>
    Dim fondoPerfil As Brush = New SolidBrush(Color.FromArgb(MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(0), _
                                                             MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(1), _
                                                             MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(2)))

    Dim fondoPlanta As Brush = New SolidBrush(Color.FromArgb(MConfiguracion.COLOR_FONDO_EDITAR_PLANTA(0), _
                                                             MConfiguracion.COLOR_FONDO_EDITAR_PLANTA(1), _
                                                             MConfiguracion.COLOR_FONDO_EDITAR_PLANTA(2)))

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Activar doble bufferado
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' UserPaint together with AllPaintingInWmPaint and DoubleBuffer makes the form paint
        ' through an off-screen buffer, which reduces flicker when the profile and plan images are
        ' redrawn.
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Cargar estructuras
        CargarEstructuras()
    End Sub

#Region "Funciones de Carga de inicio de la ventana"

    ''' <summary>
    ''' Runs only from the constructor, so the fixed configuration lists are added once and repeated
    ''' ShowDialog calls do not duplicate the items.
    ''' </summary>
    Private Sub CargarEstructuras()
        Dim circ As String
        Dim ktr As Double
        Dim mCruceta As String

        For Each circ In MConfiguracion.CIRCUITO_PREDOMINANTE
            CBCircuitoPredominante.Items.Add(circ)
        Next

        For Each ktr In MConfiguracion.K_TERRENO
            CBKTerreno.Items.Add(ktr)
        Next

        For Each mCruceta In MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES
            ' Grid columns are addressed by position (14 here, then 3, 7, 8 and 9 below).
            ' Reordering the designer columns would make these DirectCasts fail or hit the wrong
            ' column.
            DirectCast(DGVPuntosCableEspeciales.Columns(14), DataGridViewComboBoxColumn).Items.Add(mCruceta)
        Next

        TBDenominacion.MaxLength = 50
        ' MaxInputLength limits what the user can type into these cells to six characters.
        DirectCast(DGVPuntosCable.Columns(3), DataGridViewTextBoxColumn).MaxInputLength = 6
        DirectCast(DGVPuntosCableEspeciales.Columns(7), DataGridViewTextBoxColumn).MaxInputLength = 6
        DirectCast(DGVPuntosCableEspeciales.Columns(8), DataGridViewTextBoxColumn).MaxInputLength = 6
        DirectCast(DGVPuntosCableEspeciales.Columns(9), DataGridViewTextBoxColumn).MaxInputLength = 6
    End Sub

    ''' <summary>
    ''' Clearing before reloading keeps the list a mirror of the current general list rather than an
    ''' accumulation across dialogs.
    ''' </summary>
    Private Sub ActualizarListadoDenominaciones()
        Dim apoyo As CApoyo
        ' limpiamos las lista
        listaDenominacionApoyos.Clear()
        ' volvemos a cargarla

        '' Si no tiene ningun elemento se queda vacia la lista de Denominaciones.

        For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            listaDenominacionApoyos.Add(Trim(apoyo.GetDenominacion()))
        Next

    End Sub

    ''' <summary>
    ''' Order matters here: clear the session's clones, refresh the denominations, load the
    ''' requested position, and only then show the form modally. The DialogResult from the base
    ''' ShowDialog is returned as Object.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal posApoyo As Integer) As Object
        listadoApoyosModificados.Clear()
        ActualizarListadoDenominaciones()
        Cargar(posApoyo)

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Handlers are detached first so that filling the controls does not run the change handlers
    ''' against a half-loaded clone. They are reattached only after everything is loaded.
    ''' </summary>
    Private Sub Cargar(ByVal posApoyo As Integer)
        EliminarEventos()
        ControlErrores.SetError(LDenominacion, "")
        BAceptar.Enabled = True
        Me.posApoyo = posApoyo

        ' If Cargar is called again for a position already edited in this session, that clone is
        ' reused so earlier edits survive. It is removed and re-added because SortedList.Add
        ' throws on an existing key.
        If listadoApoyosModificados.ContainsKey(posApoyo) Then
            apoyoClonado = listadoApoyosModificados.Item(posApoyo)
            listadoApoyosModificados.Remove(posApoyo)
        Else
            ' Otherwise the form works on a clone, not on the object held in the general list.
            apoyoClonado = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo).Clonar()
        End If
        listadoApoyosModificados.Add(posApoyo, apoyoClonado)

        CargarBotonesYListasDesplegables()
        CargarPuntosCable()
        AgregarEventos()
    End Sub

    ''' <summary>
    ''' Every AddHandler here has a matching RemoveHandler in EliminarEventos. Calls must stay
    ''' paired, because adding a handler twice makes it run twice per event.
    ''' </summary>
    Public Sub AgregarEventos()
        ' Para capturar los cambios en los checkbox
        AddHandler CBFuncion.SelectedIndexChanged, AddressOf ModificarFuncionApoyo
        AddHandler CBFamiliaApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBDenomApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBDenomArmadoApElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBAlturaApoyoElegido.SelectedIndexChanged, AddressOf ModificarAlturaApoyoSeleccionado

        AddHandler CBArmado.SelectedIndexChanged, AddressOf ModificarArmadoApoyo

        ' Capturar cuando se abre la venta que permite modificar los distintos valores de los
        ' conductores
        AddHandler DUDNivel.SelectedItemChanged, AddressOf NivelCambiado

        AddHandler DGVPuntosCable.EditingControlShowing, AddressOf ModificandoCeldasEnDGV
        AddHandler DGVPuntosCableEspeciales.EditingControlShowing, AddressOf ModificandoCeldasEnDGV
        AddHandler DGVCoordPuntosCables.EditingControlShowing, AddressOf ModificandoCeldasEnDGV

        ' Capturar validated de las celdas
        AddHandler DGVPuntosCable.CellValidating, AddressOf VerificarCelda
        AddHandler DGVPuntosCableEspeciales.CellValidating, AddressOf VerificarCelda
        AddHandler DGVCoordPuntosCables.CellValidating, AddressOf VerificarCelda

        ' Capturar cuando se pintan los gráficos para redibujar todo
        AddHandler PBImgApoyoPerfil.Paint, AddressOf ActualizarImagenPerfil
        AddHandler PBImgApoyoPlanta.Paint, AddressOf ActualizarImagenPlanta

        ' Cambio en la denominación
        AddHandler TBDenominacion.TextChanged, AddressOf ComprobarErrorEnDenominacion

        ' Sentido del apoyo
        AddHandler CBSentido.SelectedIndexChanged, AddressOf CambioSentidoApoyo

        ' Abaniqueo automático
        AddHandler CBAbaniqueoAutomatico.CheckedChanged, AddressOf ModificarAbaniqueoAutomatico

        ' Agregarmos los del cellEnter
        AddHandler DGVCoordPuntosCables.CellEnter, AddressOf DGV_CellEnter
        AddHandler DGVPuntosCable.CellEnter, AddressOf DGV_CellEnter
        AddHandler DGVAbaniqueoAutomatico.CellEnter, AddressOf DGV_CellEnter
        AddHandler DGVPuntosCableEspeciales.CellEnter, AddressOf DGV_CellEnter
    End Sub


    ''' <summary>
    ''' Removing a delegate that is not attached does nothing, so Cargar can call this safely even
    ''' on the first load. The TextChanged handlers of the head-data text boxes are not managed
    ''' here; ActualizarDatosCabezaApoyo handles them.
    ''' </summary>
    Public Sub EliminarEventos()
        ' Para capturar los cambios en los checkbox
        RemoveHandler CBFuncion.SelectedIndexChanged, AddressOf ModificarFuncionApoyo
        RemoveHandler CBFamiliaApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBDenomApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBDenomArmadoApElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBAlturaApoyoElegido.SelectedIndexChanged, AddressOf ModificarAlturaApoyoSeleccionado
        RemoveHandler CBArmado.SelectedIndexChanged, AddressOf ModificarArmadoApoyo

        ' Capturar cuando se abre la venta que permite modificar los distintos valores de los
        ' conductores
        RemoveHandler DUDNivel.SelectedItemChanged, AddressOf NivelCambiado

        RemoveHandler DGVPuntosCable.EditingControlShowing, AddressOf ModificandoCeldasEnDGV
        RemoveHandler DGVPuntosCableEspeciales.EditingControlShowing, AddressOf ModificandoCeldasEnDGV
        RemoveHandler DGVCoordPuntosCables.EditingControlShowing, AddressOf ModificandoCeldasEnDGV

        ' Capturar validated de las celdas
        RemoveHandler DGVPuntosCable.CellValidating, AddressOf VerificarCelda
        RemoveHandler DGVPuntosCableEspeciales.CellValidating, AddressOf VerificarCelda
        RemoveHandler DGVCoordPuntosCables.CellValidating, AddressOf VerificarCelda

        ' Capturar cuando se pintan los gráficos para redibujar todo
        RemoveHandler PBImgApoyoPerfil.Paint, AddressOf ActualizarImagenPerfil
        RemoveHandler PBImgApoyoPlanta.Paint, AddressOf ActualizarImagenPlanta

        ' Cambio en la denominación
        RemoveHandler TBDenominacion.TextChanged, AddressOf ComprobarErrorEnDenominacion

        ' Sentido del apoyo
        RemoveHandler CBSentido.SelectedIndexChanged, AddressOf CambioSentidoApoyo

        ' Quitamos el abaniqueo
        RemoveHandler CBAbaniqueoAutomatico.CheckedChanged, AddressOf ModificarAbaniqueoAutomatico

        ' Quitamos los eventos del cellEnter
        RemoveHandler DGVCoordPuntosCables.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVPuntosCable.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVAbaniqueoAutomatico.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVPuntosCableEspeciales.CellEnter, AddressOf DGV_CellEnter
    End Sub

#End Region

    ''' <summary>
    ''' Stores the new direction in the clone first, then rebuilds the armado and cable points from
    ''' the current armado index and that direction. Only after that are the grids refreshed, the
    ''' points saved and the images redrawn, so each of them reads the updated coordinates.
    ''' </summary>
    Private Sub CambioSentidoApoyo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        apoyoClonado.SetIndexSentido(CBSentido.SelectedIndex)
        apoyoClonado.ActualizarArmadoYPuntosCables(GetIndexArmado(), _
                                                   CBSentido.SelectedIndex, True, False)
        ActualizarDGVCoordPuntosCables()
        ActualizarNivelesYCrucetasEnDGV()
        GuardarPuntosCable()
        Representar()

        ' Cuando se modifica el apoyo anterior si tiene el abaniqueo automático se activa también
        ' el abaniqueo en el apoyo actual.
        If CBAbaniqueoAutomatico.Checked AndAlso maxPuntoCableApoyoSiguiente <> -1 Then
            apoyoSig.ActualizarAbaniqueoEnApoyoAnterior(apoyoClonado, False)
            ActualizarAbaniqueoEnDGV()
        End If

    End Sub

    Public Function GetEsArmadoNingunaAnteriores() As Boolean
        Return apoyoClonado.EsArmadoNingunoAnteriores()
    End Function

    ''' <summary>
    ''' Linear scan of the clone's selectable-support table for the first row whose Familia and
    ''' Denominación equal the combo texts exactly and whose Den armado matches. Example: rows
    ''' F1/D1/null and F1/D1/"X" with combos F1, D1 and "x" give the following trace. Row 0 is
    ''' skipped because the armado text is not empty, and row 1 matches case-insensitively, so the
    ''' function returns 1.
    ''' </summary>
    Private Function IndexOfNuevoApoyoSeleccionado() As Integer
        Dim hallado As Boolean = False
        Dim indexLista As Integer = 0
        Dim apoyoDB As DataRow = Nothing

        While (Not hallado)
            apoyoDB = apoyoClonado.GetDataTableApoyosSeleccionados.Rows(indexLista)
            If apoyoDB("Familia").ToString.Equals(CBFamiliaApoyoElegido.Text) AndAlso apoyoDB("Denominación").ToString.Equals(CBDenomApoyoElegido.Text) Then
                If apoyoDB("Den armado") Is DBNull.Value Then
                    ' In VB, comparing a String with Nothing treats Nothing as "", so a null Den
                    ' armado matches only an empty armado combo.
                    If CBDenomArmadoApElegido.Text = Nothing Then
                        hallado = True
                    Else
                        indexLista = indexLista + 1
                    End If
                Else
                    ' This is a late-bound Object = String comparison, so Option Compare Text
                    ' makes it case-insensitive, unlike the Equals calls above.
                    If apoyoDB("Den armado") = CBDenomArmadoApElegido.Text Then
                        hallado = True
                    Else
                        indexLista = indexLista + 1
                    End If
                End If
            Else
                indexLista = indexLista + 1
            End If
        End While

        Return indexLista
    End Function


    Private Sub ModificarApoyoSeleccionado(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim etiquetaValida As Boolean
        ' When the sender is the denomination or armado combo, this current index is kept and
        ' re-applied below. Only a family change picks a new one.
        Dim indexSeleccionado As Integer = apoyoClonado.GetIndexApoyoSeleccionado()
        etiquetaValida = True

        ' Deshabilitamos diferentes eventos
        RemoveHandler CBFamiliaApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBDenomApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBDenomArmadoApElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        RemoveHandler CBAlturaApoyoElegido.SelectedIndexChanged, AddressOf ModificarAlturaApoyoSeleccionado

        ' The focused control is captured before the combos are disabled, because disabling a
        ' focused control moves focus elsewhere. It is restored at the end.
        Dim controlActivo As Control = Me.ActiveControl
        ' Deshabilitamos diferentes eventos
        CBFamiliaApoyoElegido.Enabled = False
        CBDenomApoyoElegido.Enabled = False
        CBDenomArmadoApElegido.Enabled = False
        CBAlturaApoyoElegido.Enabled = False

        ' Si quien modificó fue la serie del apoyo
        If sender Is CBFamiliaApoyoElegido Then
            ' Seleccionamos la primera denominación que corresponda con esta serie.
            indexSeleccionado = MConfiguracionEjecutable.General.SeleccionarPrimerApoyoValido(apoyoClonado, Nothing, CBFamiliaApoyoElegido.Text)
            ' A negative index means the family has no valid support. The combos are rebuilt from
            ' apoyoSeleccionadoInicialDR, and since the index stays negative, the clone's
            ' selection is left untouched below.
            If indexSeleccionado < 0 Then
                MsgBox(String.Format("No existen apoyos válidos para la serie {0}.", CBFamiliaApoyoElegido.Text), MsgBoxStyle.Critical, "")

                ' Si no existe aquella "familia", es decir aquella serie la dejamos a NOTHING y realizamos de nuevo la selección
                ActualizarCamposTrasElegirApoyo(apoyoSeleccionadoInicialDR)
                CargarDistinctFamiliaApoyoElegido(apoyoSeleccionadoInicialDR("Familia"))
                CargarDistinctDenominacionApoyoElegido(apoyoSeleccionadoInicialDR("Denominación"))
                ' When the initial row has no armado denomination, the armado combo is emptied and
                ' stays disabled because etiquetaValida is False.
                If Not IsDBNull(apoyoSeleccionadoInicialDR("Den armado")) Then
                    etiquetaValida = CargarDistinctDenArmadoApoyoElegido(apoyoSeleccionadoInicialDR("Den armado"), False)
                Else
                    CBDenomArmadoApElegido.Items.Clear()
                    etiquetaValida = False
                End If
            Else
                ' Passing "" makes the denomination combo select its first item, which then drives
                ' the armado list.
                CargarDistinctDenominacionApoyoElegido("")
                etiquetaValida = CargarDistinctDenArmadoApoyoElegido("", False)
            End If
        ElseIf sender Is CBDenomApoyoElegido Then
            ' Proveemos de DenomArmado
            etiquetaValida = CargarDistinctDenArmadoApoyoElegido("", False)
        End If


        ' Comprobamos si la serie, denominación, den. armado están correctas.
        ' si es así, las recogemos.
        If indexSeleccionado >= 0 Then
            ' The index is stored before the other calls because ActualizarCamposTrasElegirApoyo
            ' reads its row through it. The cable-point coordinates are recomputed only after the
            ' new head values are set.
            apoyoClonado.SetIndexApoyoSeleccionado(indexSeleccionado)

            VerificarApoyoSeleccionado(False)
            ActualizarCamposTrasElegirApoyo()

            apoyoClonado.ActualizarCoordenadasPuntosCables(False)
            ActualizarDGVCoordPuntosCables()
        End If

        CBFamiliaApoyoElegido.Enabled = True
        CBDenomApoyoElegido.Enabled = True
        ' The armado combo is re-enabled only when the last load of its list reported a valid
        ' label.
        CBDenomArmadoApElegido.Enabled = etiquetaValida
        CBAlturaApoyoElegido.Enabled = True
        controlActivo.Focus()
        ' Habilitamos los eventos
        AddHandler CBFamiliaApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBDenomApoyoElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBDenomArmadoApElegido.SelectedIndexChanged, AddressOf ModificarApoyoSeleccionado
        AddHandler CBAlturaApoyoElegido.SelectedIndexChanged, AddressOf ModificarAlturaApoyoSeleccionado
    End Sub

    ''' <summary>
    ''' The combos are locked only when the user changed the height combo directly. When another
    ''' handler triggers this code, their enabled state is left alone.
    ''' </summary>
    Private Sub ModificarAlturaApoyoSeleccionado(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim controlActivo As Control = Me.ActiveControl
        If controlActivo Is CBAlturaApoyoElegido Then
            ' Deshabilitamos diferentes eventos
            CBFamiliaApoyoElegido.Enabled = False
            CBDenomApoyoElegido.Enabled = False
            CBDenomArmadoApElegido.Enabled = False
            CBAlturaApoyoElegido.Enabled = False
        End If

        ' The useful-height text box is updated only when VerificarApoyoSeleccionado(True) accepts
        ' the selection.
        If VerificarApoyoSeleccionado(True) Then
            ActualizarAlturaApoyoSeleccionado()
        End If

        If controlActivo Is CBAlturaApoyoElegido Then
            CBFamiliaApoyoElegido.Enabled = True
            CBDenomApoyoElegido.Enabled = True
            CBDenomArmadoApElegido.Enabled = True
            CBAlturaApoyoElegido.Enabled = True

            CBAlturaApoyoElegido.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With no row given, the row is taken from the clone's stored index. A caller can instead pass
    ''' the initial row, as the failed family change does. The a, b, c, g and h columns must hold
    ''' numbers, since CDbl throws on DBNull.
    ''' </summary>
    Private Sub ActualizarCamposTrasElegirApoyo(Optional ByRef apoyoSeleccionado As DataRow = Nothing)
        If apoyoSeleccionado Is Nothing Then
            apoyoSeleccionado = apoyoClonado.GetDataTableApoyosSeleccionados().Rows.Item(apoyoClonado.GetIndexApoyoSeleccionado())
        End If

        Me.ActualizarAlturaYTipoCrucetaApoyoElegido(apoyoSeleccionado)

        apoyoClonado.SetA(CDbl(apoyoSeleccionado.Item("a")))
        apoyoClonado.SetB(CDbl(apoyoSeleccionado.Item("b")))
        apoyoClonado.SetC(CDbl(apoyoSeleccionado.Item("c")))
        apoyoClonado.SetG(CDbl(apoyoSeleccionado.Item("g")))
        apoyoClonado.SetH(CDbl(apoyoSeleccionado.Item("h")))

        ActualizarDatosCabezaApoyo()
    End Sub

    Private Sub ActualizarAlturaApoyoSeleccionado()
        ' listaAlturasUtiles must run parallel to the height combo's items. A SelectedIndex of -1
        ' or past the list's end throws.
        Me.TBAlturaUtil.Text = listaAlturasUtiles(Me.CBAlturaApoyoElegido.SelectedIndex)
    End Sub

    Private Sub ActualizarDatosCabezaApoyo()
        ' Premisa: tengo que tener el abaniqueo cargado, la altura del apoyo
        '          y el armado.
        ' Si es el primer apoyo de los elegidos, puedo poner a y c, si no las tengo que
        '  dejar como nothing.

        ' ¿Se cumplen todos los requisitos para poder tener los datos de cabeza del apoyo?
        If apoyoClonado.EsArmadoNingunoAnteriores() OrElse _
           apoyoClonado.GetIndexCircuitoPredominante() = 2 OrElse _
           MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then

            TBA.Text = ""
            TBB.Text = ""
            TBC.Text = ""
            TBG.Text = ""
            TBH.Text = ""
            TBJ.Text = ""
        Else
            ' CampoModificado is detached so that filling the boxes from the clone does not run
            ' it; it is reattached right after.
            RemoveHandler TBA.TextChanged, AddressOf CampoModificado
            RemoveHandler TBB.TextChanged, AddressOf CampoModificado
            RemoveHandler TBC.TextChanged, AddressOf CampoModificado
            RemoveHandler TBG.TextChanged, AddressOf CampoModificado
            RemoveHandler TBH.TextChanged, AddressOf CampoModificado
            RemoveHandler TBJ.TextChanged, AddressOf CampoModificado

            ' Each value goes through RedondeoHaciaArribaYConDecimales with 2 decimals, and
            ' concatenation with "" turns the result into text.
            TBA.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetA, 2)
            TBB.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetB, 2)
            TBC.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetC, 2)
            TBG.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetG, 2)
            TBH.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetH, 2)
            TBJ.Text = "" & MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoClonado.GetJ, 2)

            AddHandler TBA.TextChanged, AddressOf CampoModificado
            AddHandler TBB.TextChanged, AddressOf CampoModificado
            AddHandler TBC.TextChanged, AddressOf CampoModificado
            AddHandler TBG.TextChanged, AddressOf CampoModificado
            AddHandler TBH.TextChanged, AddressOf CampoModificado
            AddHandler TBJ.TextChanged, AddressOf CampoModificado
        End If
    End Sub

    ''' <summary>
    ''' Select("", "Familia") returns all rows sorted by Familia, and Distinct keeps the first
    ''' occurrence of each. Families B, A, B therefore load as A, B. Setting Text afterwards selects
    ''' the matching item when one exists.
    ''' </summary>
    Private Sub CargarDistinctFamiliaApoyoElegido(ByVal familiaStr As String)
        Dim listadoFamiliaApoyos As IEnumerable(Of String) = apoyoClonado.GetDataTableApoyosSeleccionados().Select("", "Familia").AsEnumerable().Select(Function(fila) fila.Field(Of String)("Familia")).Distinct()
        Dim familiaStrAcumulador As String

        ' Hacemos la carga distinct de las distintas familias
        Me.CBFamiliaApoyoElegido.Items.Clear()
        For Each familiaStrAcumulador In listadoFamiliaApoyos
            Me.CBFamiliaApoyoElegido.Items.Add(familiaStrAcumulador)
        Next
        Me.CBFamiliaApoyoElegido.Text = familiaStr
    End Sub

    Private Sub CargarDistinctDenominacionApoyoElegido(Optional ByVal denominacionStr As String = "")
        ' Single quotes in the family name are doubled so that the name stays inside the DataTable
        ' filter literal. The sort order comes from GetTipodeSeleccion.
        Dim listadoDenominacionApoyos As IEnumerable(Of String) = apoyoClonado.GetDataTableApoyosSeleccionados().Select("Familia='" + Me.CBFamiliaApoyoElegido.Text.Replace("'", "''") + "'", _
                                                                                        MConfiguracionEjecutable.General.GetTipodeSeleccion).AsEnumerable().Select(Function(fila) fila.Field(Of String)("Denominación")).Distinct()
        Dim denominacionStrAcum As String


        ' Hacemos la carga distinct de las distintas denominación
        Me.CBDenomApoyoElegido.Items.Clear()
        For Each denominacionStrAcum In listadoDenominacionApoyos
            Me.CBDenomApoyoElegido.Items.Add(denominacionStrAcum)
        Next

        ' An empty argument selects the first denomination, which requires the filtered list to
        ' contain at least one item; SelectedIndex = 0 on an empty combo throws.
        If String.IsNullOrEmpty(denominacionStr) Then
            Me.CBDenomApoyoElegido.SelectedIndex = 0
        Else
            Me.CBDenomApoyoElegido.Text = denominacionStr
        End If
    End Sub


End Class
