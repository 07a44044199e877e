Option Compare Text

''' <summary>
''' Formulario con el listado de vanos que componen la línea. Cada tupla recoge la información de un vano:
''' 	número de vano, longitud, desnivel, cota más alta y zona.
'''			- numVano: identificador numérico consecutivo empezando por 1.
'''			- Longitud: distancia(m) entre apoyos contiguos. Mayor que cero y numérico.
'''			- Desnivel: diferencia de cotas(m) entre dos apoyos contiguos según la referencia configurada.
'''			- Cota más alta: cota(m) del apoyo más elevado de los dos que forman el vano, con dos decimales.
'''	Sólo en modo de entrada de datos por vano (o ninguno) se pueden insertar y eliminar vanos y modificar la longitud
''' y el desnivel; en otro caso la tabla es de sólo lectura salvo la zona.
''' </summary>
''' <remarks></remarks>
Public Class FListadoVanos

    'VBles que almacenan el listado de vanos una vez rellenado por primera vez
    private listadoApoyosClonado As List(Of MClases_Genericas.CApoyo)

    ''' <summary>
    ''' Indica si el modo de entrada de datos es por vano o ninguno. En ese caso se permite editar el listado de vanos.
    ''' </summary>
    ''' <remarks></remarks>
    Private esModoDatoVanoONinguno As Boolean = False

    ''' <summary>
    ''' Indica que se está eliminando un vano, para no lanzar la validación de la tupla durante la eliminación.
    ''' </summary>
    ''' <remarks></remarks>
    Private eliminandoVano As Boolean = False

    ''' <summary>
    ''' Determina si los parámetros trazado de una tupla han sido modificados y como consecuencia hay que calcular los cantones.
    ''' </summary>
    ''' <remarks></remarks>
    Private hayQueCalcularCantones As Boolean = False

    ''' <summary>
    ''' Indica si la última validación de la tupla actual encontró errores.
    ''' </summary>
    ''' <remarks></remarks>
    Private exitenErroresEnTupla As Boolean
    ''' <summary>
    ''' Guards the one-time scaling in Load for a reused instance.
    ''' </summary>
    private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Copy of the table made at the end of Cargar and compared with the live table on acceptance.
    ''' </summary>
    private dataTableClonada As DataTable = Nothing

    Public Sub New()
        InitializeComponent()
        ' Double buffering reduces flicker while the grid repaints.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Centra el elemento Navegador con respecto a la anchura del DGVVanos.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub CentrarNavegador()
        ' With a grid 466 wide and a navigator 274 wide, Left is 96.
        If Me.Navegador.Parent IsNot Nothing Then Me.Navegador.Left = (Me.DGVVanos.Width - Me.Navegador.Width) \ 2
    End Sub

    private Sub FListadoVanos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The instance is reused, so the scaling runs only on the first load.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Escape in ProcessCmdKey turns validation off, and each load turns it back on.
        Me.DGVVanos.CausesValidation = True
    End Sub

    private Sub FListadoVanos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Opacity = 100
        ' Cargar runs here, after ShowDialog has set the mode and the working list.
        Cargar()
    End Sub

    ''' <summary>
    ''' Load and Shown, which calls Cargar, run inside MyBase.ShowDialog. The mode and the working
    ''' apoyo list must therefore be set here first; calling the base ShowDialog directly would skip
    ''' this setup.
    ''' </summary>
    Public Overloads Function ShowDialog() As DialogResult

        'Determinamos el modo de funcionamiento de la ventana
        esModoDatoVanoONinguno = ((MConfiguracionEjecutable.General.EsModoDatosVano()) OrElse (MConfiguracionEjecutable.General.EsModoDatosNinguno()))

        ' Outside span-entry mode only Zona stays editable.
        If (Not esModoDatoVanoONinguno) Then
            'Inhabilitamos la edición de controles, avisando que la tabla está en modo de sólo lectura
            BInsertarVano.Enabled = False
            BEliminarVano.Enabled = False
            ' Columns are addressed by index throughout: 0 Vano, 1 Longitud, 2 Desnivel, 3 Cota
            ' más alta, 4 Zona. Reordering the grid columns breaks every handler that uses these
            ' indexes.
            Me.DGVVanos.Columns(1).ReadOnly = True
            Me.DGVVanos.Columns(2).ReadOnly = True
            Me.DGVVanos.Columns(1).DefaultCellStyle.ForeColor = Color.Gray
            Me.DGVVanos.Columns(2).DefaultCellStyle.ForeColor = Color.Gray
            Me.DGVVanos.Columns(1).DefaultCellStyle.SelectionBackColor = Color.Red
            Me.DGVVanos.Columns(2).DefaultCellStyle.SelectionBackColor = Color.Red
            Me.DGVVanos.Columns(1).DefaultCellStyle.SelectionForeColor = Color.Yellow
            Me.DGVVanos.Columns(2).DefaultCellStyle.SelectionForeColor = Color.Yellow
            TBCotaTerrenoPrimerApoyo.Enabled = False
            'Tomamos el listado de apoyos actual desde la instancia central
            listadoApoyosClonado = MConfiguracionEjecutable.General.GetListadoApoyos()
        Else
            'Activamos y desactivamos parámetros del formulario según el modo de entrada de datos
            BInsertarVano.Enabled = True
            ' With no apoyos there is no span to delete.
            If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then BEliminarVano.Enabled = True Else BEliminarVano.Enabled = False
            Me.DGVVanos.Columns(1).ReadOnly = False
            Me.DGVVanos.Columns(2).ReadOnly = False
            Me.DGVVanos.Columns(1).DefaultCellStyle.ForeColor = Color.Black
            Me.DGVVanos.Columns(2).DefaultCellStyle.ForeColor = Color.Black
            TBCotaTerrenoPrimerApoyo.Enabled = True
            TBCotaTerrenoPrimerApoyo.Text = 0

            'Trabajamos sobre una copia del listado de apoyos actual
            listadoApoyosClonado = New List(Of MClases_Genericas.CApoyo)
            ' Edits go to this copy. The central list is only overwritten in
            ' CrearEstructurasTrasCrearVanosEnModoManual, so Cancelar discards them.
            FPlanos.GetPerfil.ClonarListadoApoyos(MConfiguracionEjecutable.General.GetListadoApoyos(), listadoApoyosClonado)
        End If

        ' Cota más alta is always derived, in every mode.
        Me.DGVVanos.Columns(3).ReadOnly = True
        Me.DGVVanos.Columns(3).DefaultCellStyle.ForeColor = Color.Gray
        Me.DGVVanos.Columns(3).DefaultCellStyle.SelectionBackColor = Color.Red
        Me.DGVVanos.Columns(3).DefaultCellStyle.SelectionForeColor = Color.Yellow

        Me.DGVVanos.Select()
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Carga las zonas disponibles en el combo de zonas y los vanos del listado de apoyos en la tabla.
    ''' Es llamado al mostrarse el formulario.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub Cargar()
        Dim apoyo1 As MClases_Genericas.CApoyo = Nothing
        Dim apoyo2 As MClases_Genericas.CApoyo = Nothing
        Dim catenaria As MClases_Genericas.CCatenaria = Nothing
        Dim zona As String
        Dim celdaCombo As DataGridViewComboBoxCell

        'Inicializamos las variables
        catenaria = Nothing
        apoyo1 = Nothing
        apoyo2 = Nothing
        celdaCombo = Nothing

        'cargamos las zonas en el combo de zonas
        Me.ZonaDataGridViewComboBoxColumn.Items.Clear()
        ' Items are loaded before any row, so every zone value set below is already one of the
        ' combo items.
        If MConfiguracionEjecutable.General.EsModoNL Then		'NL
            For Each zonaNL As MClases_Genericas_NL.CZonaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL()
                Me.ZonaDataGridViewComboBoxColumn.Items.Add(zonaNL.GetDenominacion())
            Next
        Else 'RL
            For Each zona In MConfiguracion.ZONAS_COTA
                Me.ZonaDataGridViewComboBoxColumn.Items.Add(zona)
            Next
        End If

        'Rellenamos el primer campo cota terreno primer apoyo
        If listadoApoyosClonado.Count > 0 Then
            Me.TBCotaTerrenoPrimerApoyo.Text = listadoApoyosClonado.Item(0).GetPrimerNodo.GetZ()
        Else
            Me.TBCotaTerrenoPrimerApoyo.Text = 0
        End If

        'sólo recorremos el listado hasta el penúltimo apoyo; cada vano lo forman un apoyo y el siguiente
        For listadoIndex As Integer = 0 To listadoApoyosClonado.Count - 2
            ' The loop stops at Count - 2, so an empty list or a single apoyo produces no rows.
            apoyo1 = listadoApoyosClonado.Item(listadoIndex)
            apoyo2 = listadoApoyosClonado.Item(listadoIndex + 1)
            ' Each row holds Vano = index + 1, then the length, the desnivel converted to the user
            ' reference and the higher of the two elevations, each rounded to 2 decimals. The zone
            ' is the left apoyo's NL name in NL mode, the catenaria zone in span-entry mode, and
            ' otherwise the lower of the two apoyo zone indexes.
            catenaria = apoyo1.GetCatenariaDER(-2)

            'Rellenamos la tupla del vano
            Me.DSVanos.Tables(0).Rows.Add(listadoIndex + 1, _
                                          Math.Round(catenaria.GetVano(), 2), _
                                          Math.Round(DesnivelSegunConfiguracionUsuario(catenaria.GetDesnivel(), apoyo1, apoyo2), 2), _
                                          Math.Round(MFuncionesGenericas.MaxDouble(apoyo1.GetPrimerNodo.GetZ(), apoyo2.GetPrimerNodo.GetZ()), 2), _
                                          If(MConfiguracionEjecutable.General.EsModoNL(), MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL(apoyo1.GetIndexZona()).getDenominacion(), If(esModoDatoVanoONinguno, MConfiguracion.ZONAS_COTA(catenaria.GetIndexZona()), MConfiguracion.ZONAS_COTA(CInt(MFuncionesGenericas.MinDouble(apoyo1.GetIndexZona(), apoyo2.GetIndexZona()))))))

            'aprovechamos el nuevo valor existente para forzar que la etiqueta visualizadora del texto de la zona del combo se visualice
            celdaCombo = Me.DGVVanos.Rows(Me.DGVVanos.Rows.Count - 1).Cells(4)
            ' Rows are appended in order and AllowUserToAddRows is False, so the last grid row is
            ' the one just added. The cell ends up holding GetTextZona of the catenaria, replacing
            ' the zone given in Rows.Add.
            celdaCombo.Value = catenaria.GetTextZona()
        Next listadoIndex

        'Inicializamos los botones radiales de referencia
        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetCotaRefDesnivel_EsCota1Cota2 Then
            Me.RBRefDesnivel.Text = "cota 1 - cota 2"
            Me.RBRefDesnivel.ImageIndex = Me.RBRefDesnivel.ImageList.Images.IndexOfKey("cota1-cota2.bmp")
        Else
            Me.RBRefDesnivel.Text = "cota 2 - cota 1"
            Me.RBRefDesnivel.ImageIndex = Me.RBRefDesnivel.ImageList.Images.IndexOfKey("cota2-cota1.bmp")
        End If

        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetCotaRefApoyo_EsAGrapa Then
            Me.RBRefApoyo.Text = "A grapa"
            Me.RBRefApoyo.ImageIndex = Me.RBRefApoyo.ImageList.Images.IndexOfKey("agrapa.bmp")
        Else
            Me.RBRefApoyo.Text = "A suelo"
            Me.RBRefApoyo.ImageIndex = Me.RBRefApoyo.ImageList.Images.IndexOfKey("asuelo.bmp")
        End If

        ' The snapshot is taken after all rows are loaded, so acceptance compares the user's edits
        ' against the loaded state.
        dataTableClonada = Me.DSVanos.Tables(0).Copy()
        ' Filling the table is not a user change.
        hayQueCalcularCantones = False
    End Sub

    ''' <summary>
    ''' Devuelve un valor verdadero si ha habido modificaciones y hay que recalcular los cantones
    ''' </summary>
    ''' <remarks></remarks>
    public Function GetHayQueCalcularCantones() As Boolean
        Return hayQueCalcularCantones
    End Function

    ''' <summary>
    ''' Inserta el primer vano de una línea nueva, creando sus dos apoyos extremos con la cota del primer apoyo.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub InsertarPrimerVano()
        Dim apoyo As MClases_Genericas.CApoyo
        Dim fila As DataRow = Me.DSVanos.Tables(0).NewRow()

        ' Longitud and Desnivel start empty so the user has to fill them; Enter turns them into
        ' 250 and 0.
        fila(0) = 1
        fila(1) = ""
        fila(2) = ""
        ' The zone comes from the first row when there is one, otherwise from zone index 0.
        If Me.DGVVanos.Rows.Count > 0 Then 'cogemos la zona en el UI
            fila(4) = Me.DGVVanos.Rows(0).Cells().Item(4).Value
        Else 'cogemos zona
            If MConfiguracionEjecutable.General.EsModoNL Then	    'NL
                fila(4) = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetNombreZonaNL(0) 'coger zona baja
            Else 'RL
                fila(4) = MConfiguracion.ZONAS_COTA(0)	'coger zona baja
            End If
        End If
        Me.DSVanos.Tables(0).Rows.InsertAt(fila, 0)
        RecalcularIDApartirDe(0)

        Me.BEliminarVano.Enabled = Not esModoDatoVanoONinguno
        Me.DGVVanos.Focus()
        Me.DGVVanos.CurrentCell = Me.DGVVanos.Rows(0).Cells(1)

        'Tras cargar los valores del nuevo vano, creamos el apoyo inicial en la lista paralela
        Dim coordenada As New MClases_Genericas.CPunto(0.0, 0.0, 0.0)
        'Nos aseguramos que la distancia mínima al terreno sea igual o mayor de 10
        Dim dist_min_terr As Double = If(10 < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, 10)
        'El rango de las funciones útiles de apoyo es distinto entre RL y NL
        Dim funcionApoyoPrimerApoyoLinea As Integer = If(MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea, MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
        ' dist_min_terr is the larger of 10 and GetDistMinCondTerreno, so 7 gives 10 and 12 gives
        ' 12. Denominations follow the list count, so on an empty list the two apoyos are named 1
        ' and 2. Both get the start/end-of-line function.
        apoyo = New MClases_Genericas.CApoyo(coordenada, dist_min_terr, funcionApoyoPrimerApoyoLinea, False, Nothing, MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCrucetaPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexKTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetAlfaTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetSigmaTerreno(), CType(listadoApoyosClonado.Count + 1, String), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido())
        ' Both ends start at the first-apoyo elevation until a desnivel is entered and the
        ' elevations are recalculated. The text is read with the current culture.
        apoyo.GetPrimerNodo.SetZ(CType(Me.TBCotaTerrenoPrimerApoyo.Text, Double))
        listadoApoyosClonado.Add(apoyo)

        'Creamos el apoyo extremo final de la línea y lo incluimos en la lista paralela
        coordenada = New MClases_Genericas.CPunto(0.0, 0.0, 0.0)
        'Nos aseguramos que la distancia mínima al terreno sea igual o mayor de 10
        dist_min_terr = If(10 < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, 10)
        'El rango de las funciones útiles de apoyo es distinto entre RL y NL
        Dim funcionApoyoUltimoApoyoLinea As Integer = If(MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea, MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
        apoyo = New MClases_Genericas.CApoyo(coordenada, dist_min_terr, funcionApoyoUltimoApoyoLinea, False, Nothing, MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCrucetaPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexKTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetAlfaTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetSigmaTerreno(), CType(listadoApoyosClonado.Count + 1, String), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido())
        apoyo.GetPrimerNodo.SetZ(CType(Me.TBCotaTerrenoPrimerApoyo.Text, Double))
        listadoApoyosClonado.Add(apoyo)

        'Activamos el botón eliminar
        BEliminarVano.Enabled = True
    End Sub

    ''' <summary>
    ''' Dada la posición del apoyo, nos devuelve su cota.
    ''' </summary>
    ''' <param name="posApoyo"></param>
    ''' <returns>Valor de tipo Double con la cota del apoyo buscado.</returns>
    ''' <remarks></remarks>
    private Function GetCotaApoyo(ByVal posApoyo As Integer) As Double
        Return listadoApoyosClonado.Item(posApoyo).GetPrimerNodo.GetZ
    End Function

    ''' <summary>
    ''' Devuelve la mayor denominación numérica de los apoyos del listado (como mínimo 1).
    ''' </summary>
    ''' <remarks></remarks>
    private Function MaximaDenominacionApoyo() As Integer
        ' Non-numeric denominations are ignored and the result is never below 1. Example: {"3",
        ' "A", "12"} gives 12 and an empty list gives 1, so new apoyos get 13 or 2. Int drops any
        ' fraction.
        Dim maximoValor As Integer = 1

        For Each apoyo As MClases_Genericas.CApoyo In listadoApoyosClonado
            'Comprobamos que sea valor numérico
            If IsNumeric(apoyo.GetDenominacion()) Then
                'Comprobamos si es mayor que el valor máximo actual
                If Int(apoyo.GetDenominacion()) > maximoValor Then maximoValor = Int(apoyo.GetDenominacion())
            End If
        Next apoyo

        Return maximoValor
    End Function

    ''' <summary>
    ''' Al mostrarse el control de edición de una celda, le asocia el filtrado de caracteres en modo vano o ninguno.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub ControlarCaracteresCelda(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVVanos.EditingControlShowing
        ' The grid reuses its editing control, so this runs many times for the same control. The
        ' filter is attached only in span-entry mode and only while Cancelar does not have focus.
        If Not Me.BCancelar.Focused AndAlso esModoDatoVanoONinguno Then
            'lo quitamos primero para no asociarlo dos veces al mismo control
            RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
            AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
        End If
    End Sub

    ''' <summary>
    ''' Filtra los caracteres introducidos en las columnas Longitud y Desnivel. El punto se convierte en coma decimal;
    ''' se admiten dígitos, coma y retroceso, y en Desnivel además el signo menos.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub ValidarCaracterEnDGV(sender As Object, e As KeyPressEventArgs)
        If (Not Me.DGVVanos.CurrentCell Is Nothing) AndAlso Me.DGVVanos.CurrentCell.ColumnIndex = 1 Or Me.DGVVanos.CurrentCell.ColumnIndex = 2 Then
            ' Decimals are typed with a comma and later read by IsNumeric and CType with the
            ' current culture.
            If e.KeyChar = "." Then 'Forzamos que el punto se comporte como la coma decimal
                e.KeyChar = ",".ToString()
            Else
                If Me.DGVVanos.CurrentCell.ColumnIndex = 1 Then 'Longitud
                    ' Longitud accepts no minus sign because it must be greater than zero, while
                    ' Desnivel may be negative.
                    If e.KeyChar = "," Or e.KeyChar = ControlChars.Back Or Char.IsNumber(e.KeyChar) Then
                    Else
                        e.Handled = True
                    End If
                ElseIf Me.DGVVanos.CurrentCell.ColumnIndex = 2 Then 'Desnivel
                    If e.KeyChar = "," Or e.KeyChar = ControlChars.Back Or e.KeyChar = "-" Or Char.IsNumber(e.KeyChar) Then
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Verifica que los campos de la tupla actual no estén vacíos y que los numéricos sean correctos.
    ''' </summary>
    ''' <remarks></remarks>
    private Function VerificarCampos() As Boolean
        Dim esCorrecto As Boolean = True

        ' With no current row the check passes, which is the case for an empty table.
        If Me.DGVVanos.CurrentRow IsNot Nothing Then
            ' Numeric checks run only after the non-empty check passes, so at most one message is
            ' shown.
            If Not VerificarCamposNoNulos() OrElse Not CamposNumericosCorrectos() Then esCorrecto = False
        End If

        Return esCorrecto
    End Function

    ''' <summary>
    ''' Comprueba que los campos de tipo numéricos contienen números, y no cadenas de caracteres. Es llamado desde el método VerificarCampos.
    ''' </summary>
    ''' <remarks></remarks>
    private Function CamposNumericosCorrectos() As Boolean
        Dim esCorrecto As Boolean = True

        If Not IsNumeric(Me.DGVVanos.CurrentRow.Cells(1).Value) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", Me.DGVVanos.Columns(1).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
            Me.DGVVanos.CurrentCell.Selected = True
            esCorrecto = False
        ElseIf Me.DGVVanos.CurrentRow.Cells(1).Value <= 0 Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", Me.DGVVanos.Columns(1).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
            Me.DGVVanos.CurrentCell.Selected = True
            esCorrecto = False
        ElseIf Not IsNumeric(Me.DGVVanos.CurrentRow.Cells(2).Value) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", Me.DGVVanos.Columns(2).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
            Me.DGVVanos.CurrentCell.Selected = True
            esCorrecto = False
        ElseIf Not IsNumeric(Me.DGVVanos.CurrentRow.Cells(2).Value) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", Me.DGVVanos.Columns(2).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
            Me.DGVVanos.CurrentCell.Selected = True
            esCorrecto = False
        End If

        Return esCorrecto
    End Function

    ''' <summary>
    ''' Comprueba que los campos no son nulos. Es llamado desde el método VerificarCampos.
    ''' </summary>
    ''' <remarks></remarks>
    private Function VerificarCamposNoNulos() As Boolean
        Dim esCorrecto As Boolean = True
        Dim indexCelda As Integer
        Dim cel As DataGridViewCell = Nothing

        For indexCelda = 0 To Me.DGVVanos.ColumnCount - 1
            cel = Me.DGVVanos.CurrentRow.Cells(indexCelda)

            ' Read-only cells are skipped, so Vano and Cota más alta never fail here, and outside
            ' span-entry mode only Zona is checked. The loop stops at the first empty cell.
            If String.IsNullOrEmpty(System.Convert.ToString(cel.Value)) AndAlso Not cel.ReadOnly Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", Me.DGVVanos.Columns(cel.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                Me.DGVVanos.Rows(Me.DGVVanos.CurrentRow.Index).Cells(indexCelda).Selected = True
                esCorrecto = False
                Exit For
            End If
        Next indexCelda

        Return esCorrecto
    End Function

    ''' <summary>
    ''' Valida la tupla actual del DGVVanos antes de abandonarla. Las verificaciones sobre los datos son
    ''' efectuadas a través del método VerificarCampos.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    private Sub DGVVanos_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' The handler detaches itself while it runs, so EndEdit and the message box do not start a
        ' nested validation. It reattaches at the end.
        RemoveHandler DGVVanos.Validating, AddressOf DGVVanos_Validating '(sólo se vuelve a añadir tras ejecutar el método)
        Me.DGVVanos.EndEdit()
        exitenErroresEnTupla = False
        'No se valida si se está cancelando o eliminando un vano
        If Not Me.BCancelar.Focused AndAlso Not eliminandoVano Then
            If Not VerificarCampos() Then
                exitenErroresEnTupla = True
                ' Cancelling keeps the focus on the row with errors.
                e.Cancel = True
            End If
        End If

        ' eliminandoVano skips only a single validation pass.
        eliminandoVano = False

        '(sólo se vuelve a añadir tras ejecutar el método)
        AddHandler DGVVanos.Validating, AddressOf DGVVanos_Validating
    End Sub

    ''' <summary>
    ''' Renumera el identificador de los vanos a partir de la posición indicada.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub RecalcularIDApartirDe(ByVal posVano As Integer)
        'Tras actualizarse el número de vano, cambiamos el número de posición a todas las líneas posteriores
        For indexID As Integer = posVano To Me.DGVVanos.Rows.Count - 1
            'recalculamos el identificador del vano
            Me.DGVVanos.Rows(indexID).Cells(0).Value = indexID + 1
        Next
    End Sub

    ''' <summary>
    ''' Pulsada la tecla Escape se cancela la edición. Pulsado Enter en la rejilla se pasa a la celda siguiente; en la
    ''' última celda del último vano, en modo vano se inserta un nuevo vano y en otro caso se vuelve a la primera fila.
    ''' </summary>
    ''' <param name="msg">variable donde se almacena el mensaje</param>
    ''' <param name="keyData">tecla pulsada</param>
    ''' <remarks>Método sobreescrito</remarks>
    protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' An exception inside the Try is caught and the method still returns True.
        Try

            ' Escape cancels the edit and turns grid validation off, so a row with errors does not
            ' block the close in FListadoVanos_KeyDown. Returning False lets the key continue
            ' there. Load turns validation back on at the next show.
            If (keyData = Keys.Escape) Then
                Me.DGVVanos.CancelEdit() 'Restauramos siempre el valor inicial
                Me.DGVVanos.CausesValidation = False
                Return False
            End If
            ' This reads as (not focused AndAlso not editing) OrElse no current cell. In those
            ' cases, and for every key other than Enter, the default handling applies.
            If (Me.DGVVanos.Focused = False) AndAlso (Me.DGVVanos.IsCurrentCellInEditMode = False) OrElse (Me.DGVVanos.CurrentCell Is Nothing) Then Return MyBase.ProcessCmdKey(msg, keyData)
            If (keyData <> Keys.Enter) Then Return MyBase.ProcessCmdKey(msg, keyData)

            Dim posCelda = Me.DGVVanos.CurrentCell
            Dim posColumna As Integer = posCelda.ColumnIndex
            Dim posFila As Integer = posCelda.RowIndex

            ' An empty Longitud becomes 250, the same as the column default. An empty Desnivel
            ' becomes 0, and the elevations are recalculated from that span.
            If (posColumna = 1) AndAlso (String.IsNullOrEmpty(posCelda.Value)) Then 'Longitud
                'Si no tiene ningún valor damos un valor por defecto
                posCelda.Value = 250

            ElseIf (posColumna = 2) AndAlso (String.IsNullOrEmpty(posCelda.Value)) Then 'Desnivel
                'Si no tiene ningún valor damos un valor por defecto
                posCelda.Value = 0
                ActualizarCotasAPartirDeVano(posCelda.RowIndex)
            End If

            'Si ya estaba en la última columna
            If posColumna = Me.DGVVanos.Columns.Count - 1 Then

                ' On the last cell of the last row, span-entry mode adds a new span after it when
                ' the row is valid, and the new span takes its zone from that row. Other modes
                ' wrap focus to row 0.
                If posFila = Me.DGVVanos.Rows.Count - 1 Then
                    'En modo vano, al pulsar enter sobre el último vano se verifican los campos y se inserta otro vano
                    If esModoDatoVanoONinguno Then
                        If VerificarCampos() Then
                            hayQueCalcularCantones = True
                            InsertarVano(posFila + 1, False)
                        End If
                    Else
                        'En otro modo se pasa a la primera columna editable de la primera línea
                        Me.DGVVanos.CurrentCell = Me.DGVVanos.Rows(0).Cells(1)
                    End If

                    'Se pasa a la primera columna editable de la fila siguiente
                Else
                    ' Column 1 is the first editable column.
                    Me.DGVVanos.CurrentCell = Me.DGVVanos.Rows(posFila + 1).Cells(1)
                End If

            Else
                'Se pasa a la siguiente columna
                Me.DGVVanos.CurrentCell = Me.DGVVanos.Rows(posFila).Cells(posColumna + 1)
            End If

        Catch ex As InvalidOperationException
            ' The grid refused to leave a row that failed its check, which has shown its own message.
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        Return True 'Return true para evitar el sonido de error (bip)
    End Function

    ''' <summary>
    ''' Al cerrar el formulario se liberan el listado de apoyos clonado, la copia de la tabla y las filas de la tabla de vanos.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub FListadoVanos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'En modo vano el listado es una copia propia, así que lo vaciamos
        If esModoDatoVanoONinguno Then listadoApoyosClonado.Clear()

        listadoApoyosClonado = Nothing
        dataTableClonada = Nothing
        ' Cargar appends rows without clearing the table. Clearing here keeps a later ShowDialog
        ' on the same instance from listing every span twice.
        DSVanos.Tables(0).Rows.Clear()
    End Sub


    ''' <summary>
    ''' Inserta un vano en la posición de la celda actual, o el primer vano si la tabla está vacía,
    ''' siempre que la cota del primer apoyo sea numérica y la tupla actual sea correcta.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub BInsertarVano_Click(sender As Object, e As EventArgs) Handles BInsertarVano.Click
        ' Both apoyos of a first span take their elevation from this text box, so nothing is
        ' inserted until it is numeric.
        If IsNumeric(Me.TBCotaTerrenoPrimerApoyo.Text) Then
            ' RowValidating is only attached here, so row validation starts after the first
            ' insert. Detaching first keeps a single subscription and stops validation of the row
            ' being left while the new one is inserted.
            RemoveHandler DGVVanos.RowValidating, AddressOf DGVVanos_Validating
            'Si se estaba editando una celda, validamos que sea correcto
            If VerificarCampos() Then
                'Hay que recalcular los cantones porque hemos añadido un vano
                hayQueCalcularCantones = True
                'Si ya teníamos un listado con algunos vanos los añadimos a continuación
                If (Not Me.DGVVanos.CurrentCell Is Nothing) Then
                    ' The new span goes at the current row, pushing it down, and copies that row's
                    ' zone.
                    InsertarVano(Me.DGVVanos.CurrentCell.RowIndex, True)
                Else  'Si estamos iniciando la creación de vanos
                    ' No current cell means the grid is empty.
                    InsertarPrimerVano()
                End If
            End If

            AddHandler DGVVanos.RowValidating, AddressOf DGVVanos_Validating
        Else
            Me.DGVVanos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' En el campo cota terreno primer apoyo admite dígitos, coma, signo menos y retroceso; el punto se convierte en coma.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub ValidarCaracter(sender As Object, e As KeyPressEventArgs) Handles TBCotaTerrenoPrimerApoyo.KeyPress
        If e.KeyChar = "." Then 'Forzamos que el punto se comporte como la coma decimal
            e.KeyChar = ",".ToString()
        ElseIf e.KeyChar = "," Or e.KeyChar = "-" Or e.KeyChar = ControlChars.Back Or Char.IsNumber(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Al abandonar el campo se avisa si no contiene un valor numérico y se devuelve el foco al campo.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub ValidarNumerico(sender As Object, e As EventArgs) Handles TBCotaTerrenoPrimerApoyo.Leave
        ' When Cancelar has focus the check is skipped, so the dialog can be cancelled with any
        ' text.
        If Me.BCancelar.Focused OrElse IsNumeric(sender.Text) Then

        Else
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    ''' <summary>
    ''' Al formatear las celdas se eliminan los espacios en blanco a la izquierda y derecha de su texto.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub DGVVanos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVVanos.CellFormatting
        If e.RowIndex > -1 AndAlso e.Value IsNot System.DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            ' Trimming changes only the displayed text, not the value in the table.
            e.Value = e.Value.ToString().Trim() 'Eliminamos los espacios por la derecha e izquierda de las cadenas
        End If
    End Sub

    ''' <summary>
    ''' Al pulsar la tecla ESC se cierra la ventana.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub FListadoVanos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, DGVVanos.KeyDown
        ' KeyPreview is on, so Escape closes the dialog from any control; ProcessCmdKey lets
        ' Escape reach here by returning False.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Evento que controla el cambio de tamaño del formulario.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub FListadoVanos_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'Centramos el navegador con respecto a la anchura de la tabla
        CentrarNavegador()
    End Sub

    ''' <summary>
    ''' Guarda en las catenarias de los apoyos las zonas elegidas en la tabla cuando el modo de entrada de datos no es por vano.
    ''' Si alguna zona cambia, se marca que hay que verificar los cantones. Se dispara en el click del botón [Aceptar].
    ''' </summary>
    ''' <remarks></remarks>
    private Sub GuardarZonasEnModoAutomatico()
        Dim hayQueCalcularConstantesZonas As Boolean
        Dim progreso As Double
        Dim indexZona As Integer

        'Inicialización de Vbles
        progreso = 100 / Me.DGVVanos.Rows.Count
        ' The progress step is 100 / rows, so 4 rows give 25, 50, 75 and 100.
        hayQueCalcularConstantesZonas = False

        ' Row tupla is written to the right-hand catenaria of apoyo tupla.
        For tupla As Integer = 0 To Me.DGVVanos.RowCount - 1
            FControladorMDI.AsignarProgresoBarraProgreso(String.Format(MMensajes.PASOS_GUARDANDO_LISTADO_VANOS(0), listadoApoyosClonado(tupla).GetDenominacion()), Math.Round((tupla + 1) * progreso, 0))
            ' In RL mode, Array.IndexOf gives -1 for a name not in ZONAS_COTA.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                'Obtenemos la posición de la zona elegida en el listado de zonas NL
                indexZona = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetPosicionZonaNL(Me.DGVVanos.Rows(tupla).Cells(4).Value)
            Else
                'Obtenemos la posición de la zona elegida en el listado de zonas de cota
                indexZona = Array.IndexOf(MConfiguracion.ZONAS_COTA, Me.DGVVanos.Rows(tupla).Cells(4).Value)
            End If

            'Activamos la variable que va a controlar si cambia alguna zona
            If (listadoApoyosClonado(tupla).GetCatenariaDER(-2).GetIndexZona() <> indexZona) Then hayQueCalcularConstantesZonas = True
            listadoApoyosClonado(tupla).GetCatenariaDER(-2).SetIndexZona(indexZona)
        Next tupla

        ' Results are marked as not calculated on every acceptance in this mode, whether or not a
        ' zone changed.
        MConfiguracionEjecutable.General.SetCalculosRealizados(False)

        ' The message appears only when the central flag was not already set.
        If (Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso hayQueCalcularConstantesZonas) Then
            MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
            MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
        End If
    End Sub

    ''' <summary>
    ''' Compara la tabla de vanos con la copia tomada al cargar para saber si hay que recalcular los cantones:
    ''' si ya se había marcado, si cambia el número de vanos o si cambia alguna longitud o desnivel.
    ''' </summary>
    ''' <remarks></remarks>
    private Function ComprobarSiHayQueRecalcularCantones() As Boolean
        If hayQueCalcularCantones Then Return True
        ' The columns have no DataType, so values are kept as text and compared as text below.
        ' Only Longitud and Desnivel are compared, so a zone change alone never returns True here.
        ' A retyped 250,0 against a loaded 250 counts as a change.
        If Me.dataTableClonada.Rows.Count <> Me.DSVanos.Tables(0).Rows.Count Then Return True ' Si se ha eliminado o añadido
        For indexTupla As Integer = 0 To Me.dataTableClonada.Rows.Count - 1
            If dataTableClonada.Rows(indexTupla)(1) <> Me.DSVanos.Tables(0).Rows(indexTupla)(1) _
                OrElse dataTableClonada.Rows(indexTupla)(2) <> Me.DSVanos.Tables(0).Rows(indexTupla)(2) Then Return True
        Next indexTupla

        Return False
    End Function

    ''' <summary>
    ''' Acepta todas los cambios efectuados en el listado de vanos.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' This is decided before the structures are rebuilt, by comparing the table with the
        ' snapshot taken in Cargar.
        ' Mono's grid raises no RowValidating: each row is checked here.
        If Not MFuncionesGenericas.FilasValidas(DGVVanos, 0, AddressOf DGVVanos_Validating) Then Exit Sub
        hayQueCalcularCantones = ComprobarSiHayQueRecalcularCantones()
        FControladorMDI.VisibilidadProgresoBarraEstado(True)
        ' The dialog stays hidden while the progress bar runs; Shown makes it visible again on the
        ' next show.
        Me.Opacity = 0

        'Según el modo de entrada de datos
        If esModoDatoVanoONinguno Then
            CrearEstructurasTrasCrearVanosEnModoManual()
        Else
            ' Modo automático
            GuardarZonasEnModoAutomatico()
        End If

        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_GUARDANDO_LISTADO_VANOS(2), 100)
        FControladorMDI.VisibilidadProgresoBarraEstado(False)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Convierte el desnivel almacenado en formato estándar al formato de referencia configurado por el usuario.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    private Function DesnivelSegunConfiguracionUsuario(desnivel As Double, ByRef apoyoIZQ As MClases_Genericas.CApoyo, ByRef apoyoDER As MClases_Genericas.CApoyo) As Double
        ' This is the inverse of DesnivelEnFormatoStandard for the same pair of apoyos, so both
        ' must change together. Example: a stored desnivel of 4 with an offset difference (left
        ' minus right) of 2 shows as 2 under "cota 1 - cota 2 / A suelo", and converting 2 back
        ' gives 4.
        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefDesnivel_EsCota1Cota2()) Then
            'cota 1 - cota 2
            If (Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefApoyo_EsAGrapa()) Then
                'referencia a suelo: se aplica el offset de los apoyos
                Return desnivel - ((apoyoIZQ.GetAlturaUtil() - apoyoIZQ.GetLSuspMaxima(False)) - (apoyoDER.GetAlturaUtil() - apoyoDER.GetLSuspMaxima(False)))
            Else
                'referencia a grapa
                Return desnivel
            End If
        Else 'cota 2 - cota 1
            If (Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefApoyo_EsAGrapa()) Then
                'referencia a suelo: se aplica el offset de los apoyos
                Return -desnivel + ((apoyoIZQ.GetAlturaUtil() - apoyoIZQ.GetLSuspMaxima(False)) - (apoyoDER.GetAlturaUtil() - apoyoDER.GetLSuspMaxima(False)))
            Else
                'referencia a grapa
                Return -desnivel
            End If
        End If
    End Function

    ''' <summary>
    ''' Confirma el valor de la celda en edición y, si se ha modificado un desnivel, recalcula las cotas a partir de esa fila.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVVanos.CurrentCellDirtyStateChanged
        If DGVVanos.IsCurrentCellDirty Then
            ' The edit is committed on each change, so the bound row and the elevations follow the
            ' typing instead of waiting for the cell to be left.
            DGVVanos.CommitEdit(CType(0, DataGridViewDataErrorContexts))

            If (DGVVanos.CurrentCell.ColumnIndex = 2) Then
                ' Ha modificado la celda del 'desnivel', se recalcula a partir de la posición de la fila en que se ha modificado
                ActualizarCotasAPartirDeVano(DGVVanos.CurrentCell.RowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dada la posición de un vano, recalcula la cota de los apoyos desde esa posición hasta el final de la línea a partir
    ''' de los desniveles de la tabla, y actualiza la columna de cota más alta. Si un desnivel no es válido, las cotas
    ''' siguientes quedan sin determinar.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub ActualizarCotasAPartirDeVano(ByVal posVano As Integer)
        Dim apoyoIZQ As MClases_Genericas.CApoyo
        Dim apoyoDER As MClases_Genericas.CApoyo
        Dim col As Double	' cota del apoyo que se va calculando
        Dim entradaDatosDGVCorrecta As Boolean
        Dim desnivel As Double

        ' Row i is the span between apoyos i and i + 1, so a non-empty list holds one apoyo more
        ' than the table has rows.
        If listadoApoyosClonado.Count > 0 Then
            col = GetCotaApoyo(posVano)
            entradaDatosDGVCorrecta = False

            ' Only a recalculation from the first span reads TBCotaTerrenoPrimerApoyo. If that
            ' text is not numeric, the flag makes every following elevation NaN.
            If posVano = 0 Then
                If Not String.IsNullOrEmpty(TBCotaTerrenoPrimerApoyo.Text) AndAlso IsNumeric(TBCotaTerrenoPrimerApoyo.Text) Then
                    ' La cota del primer apoyo es la escrita en su TextBox
                    listadoApoyosClonado(0).GetPrimerNodo.SetZ(TBCotaTerrenoPrimerApoyo.Text)
                Else
                    entradaDatosDGVCorrecta = True
                End If
            End If

            ' Read again because the first apoyo may just have taken the value typed in the text
            ' box.
            col = GetCotaApoyo(posVano)

            'Recorremos los apoyos siguientes al vano modificado calculando su cota a partir del anterior
            For indexApoyo As Integer = posVano + 1 To listadoApoyosClonado.Count - 1
                ' posVano is reused as the row of the span between apoyo indexApoyo - 1 and
                ' indexApoyo. It is ByVal, so the caller's value is unchanged.
                posVano = indexApoyo - 1

                ' Any of these conditions sets entradaDatosDGVCorrecta to True: the flag was
                ' already set, the desnivel is empty or not numeric, or the left apoyo elevation
                ' is NaN. Once it is True, every later apoyo gets NaN, so one bad value blanks the
                ' rest of the line until it is corrected.
                If entradaDatosDGVCorrecta _
                        OrElse IsDBNull(DGVVanos.Rows(posVano).Cells(2).Value) _
                        OrElse String.IsNullOrEmpty(DGVVanos.Rows(posVano).Cells(2).Value) _
                        OrElse (Not IsNumeric(DGVVanos.Rows(posVano).Cells(2).Value)) _
                        OrElse Double.IsNaN(listadoApoyosClonado(indexApoyo - 1).GetPrimerNodo.GetZ) Then

                    ' Sin datos válidos la cota del apoyo queda sin determinar
                    listadoApoyosClonado(indexApoyo).GetPrimerNodo.SetZ(Double.NaN)
                    DGVVanos.Rows(posVano).Cells.Item(3).Value = " - - - "
                    entradaDatosDGVCorrecta = True
                Else
                    ' Si se han introducido valores correctos cambiamos las cotas del DGV y las de los apoyos.
                    apoyoIZQ = listadoApoyosClonado(indexApoyo - 1)
                    apoyoDER = listadoApoyosClonado(indexApoyo)
                    ' Convertimos el desnivel al formato estándar
                    desnivel = DesnivelEnFormatoStandard(DGVVanos.Rows(posVano).Cells(2).Value, apoyoIZQ, apoyoDER)
                    ' The desnivel passed here is in standard form, which already includes the
                    ' offset difference (GetAlturaUtil - GetLSuspMaxima) between the left and
                    ' right apoyos. With "A suelo" the offsets cancel. For cota 1 - cota 2 the
                    ' next elevation is the previous one minus the typed value, so 100 and 5 give
                    ' 95. For cota 2 - cota 1 it is the previous one plus the typed value. With "A
                    ' grapa" the offsets stay in: col 100, desnivel 5 and offsets 12 and 10 give
                    ' 100 - (5 - 12) - 10 = 97.
                    col -= (desnivel - (apoyoIZQ.GetAlturaUtil() - apoyoIZQ.GetLSuspMaxima(False))) + (apoyoDER.GetAlturaUtil - apoyoDER.GetLSuspMaxima(False))
                    ' En el DGV se muestra la cota máxima entre ambos apoyos
                    DGVVanos.Rows(posVano).Cells(3).Value = Math.Round(MFuncionesGenericas.MaxDouble(apoyoIZQ.GetPrimerNodo.GetZ(), col), 2)
                    apoyoDER.GetPrimerNodo.SetZ(col)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' En modo de entrada de datos por vano, crea el trazado del perfil, las catenarias y los apoyos a partir de los datos
    ''' del listado de vanos, y actualiza con ellos el listado de apoyos central y los planos.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub CrearEstructurasTrasCrearVanosEnModoManual()
        Dim listaAngulosGirosEnApoyos() As Double
        'Guardamos los ángulos de giro de los apoyos que estén trazados si los hubiera
        ReDim listaAngulosGirosEnApoyos(listadoApoyosClonado.Count - 1)

        ' Turn angles are read before EliminarTrazado, so each rebuilt trazado point keeps the
        ' angle of the apoyo at the same index. Apoyos without a trazado point get 0.
        For i As Integer = 0 To listaAngulosGirosEnApoyos.Length - 1
            'si es nulo es directamente asignado el valor cero
            If listadoApoyosClonado(i).GetPuntoTopograficoTrazado() Is Nothing Then
                listaAngulosGirosEnApoyos(i) = 0
            Else
                listaAngulosGirosEnApoyos(i) = listadoApoyosClonado(i).GetPuntoTopograficoTrazado.GetAnguloSexagDesvio()
            End If
        Next i

        'Eliminamos el trazado actual del perfil
        FPlanos.GetPerfil().EliminarTrazado()

        ' Trazado point 0 is the origin, for apoyo 0. Point numVano + 1 belongs to apoyo numVano +
        ' 1 and sits at the accumulated length.
        If Me.DGVVanos.Rows.Count > 0 Then
            'Añadimos el punto origen del trazado con la cota del primer apoyo
            MConfiguracionEjecutable.General.GetTrazadoPerfil().Add(New MClases_Genericas.CPuntoTopografico("Punto Origen", New MClases_Genericas.CPunto(0.0, 0.0, CType(Me.TBCotaTerrenoPrimerApoyo.Text, Double)), listaAngulosGirosEnApoyos(0)))
            'Asignamos el punto origen del trazado al primer apoyo
            listadoApoyosClonado.Item(0).SetPunTopExistenteTrazado(MConfiguracionEjecutable.General.GetTrazadoPerfil().Last)

            ' Lengths 250 and 180 put the apoyos at X = 0, 250 and 430.
            Dim posAcumulado As Double = 0.0
            Dim apoyoIZQ As MClases_Genericas.CApoyo = Nothing
            Dim apoyoDER As MClases_Genericas.CApoyo = Nothing
            Dim catenaria As MClases_Genericas.CCatenaria = Nothing
            'desnivel no es una propiedad de las catenarias, usamos las entradas
            Dim desnivelNORMAL As Double

            ' El progreso se reparte en 70 pasos entre los vanos
            Dim progreso As Double = 70 / Me.DGVVanos.Rows.Count

            'Recorremos los vanos
            For numVano As Integer = 0 To Me.DGVVanos.RowCount - 1
                apoyoIZQ = listadoApoyosClonado(numVano)
                ' Each span adds 70 / rows to the progress, so 5 spans give 14, 28 … 70. The bar
                ' then shows 80 after the loop and 100 in BAceptar_Click.
                FControladorMDI.AsignarProgresoBarraProgreso(String.Format(MMensajes.PASOS_GUARDANDO_LISTADO_VANOS(0), numVano), Math.Round((numVano + 1) * progreso, 0))

                'Cogemos el apoyo final del vano
                apoyoDER = listadoApoyosClonado(numVano + 1)
                ' Cell values are text and are converted with the current culture when added to
                ' the Double.
                posAcumulado += Me.DGVVanos.Rows(numVano).Cells(1).Value

                'Convertimos el desnivel al formato estándar
                desnivelNORMAL = DesnivelEnFormatoStandard(Me.DGVVanos.Rows(numVano).Cells(2).Value, apoyoIZQ, apoyoDER)

                'Añadimos el punto del trazado correspondiente al apoyo final del vano
                MConfiguracionEjecutable.General.GetTrazadoPerfil().Add(New MClases_Genericas.CPuntoTopografico(CType(numVano + 2, String), New MClases_Genericas.CPunto(posAcumulado, 0.0, apoyoDER.GetPrimerNodo.GetZ()), listaAngulosGirosEnApoyos(numVano + 1)))
                'Cargamos la referencia del punto topográfico en el apoyo
                apoyoDER.SetPunTopExistenteTrazado(MConfiguracionEjecutable.General.GetTrazadoPerfil().Last)

                'Creamos la catenaria del vano
                catenaria = New MClases_Genericas.CCatenaria(0.0)
                ' The catenaria takes its length straight from the table, but its desnivel is the
                ' standard form rather than the value shown.
                catenaria.SetVano(Me.DGVVanos.Rows(numVano).Cells(1).Value)
                catenaria.SetDesnivel(desnivelNORMAL)
                catenaria.CalcularB()
                catenaria.SetEsPreferente(True)

                'escribimos la zona
                If MConfiguracionEjecutable.General.EsModoNL() Then
                    catenaria.SetIndexZona(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetPosicionZonaNL(Me.DGVVanos.Rows(numVano).Cells(4).Value))
                Else
                    catenaria.SetIndexZona(Array.IndexOf(MConfiguracion.ZONAS_COTA, Me.DGVVanos.Rows(numVano).Cells(4).Value))
                End If

                'Conservamos la posición del cantón de la catenaria anterior, si la hubiera
                If apoyoIZQ.GetCatenariaDER(-2) IsNot Nothing Then catenaria.SetPosicionCanton(apoyoIZQ.GetCatenariaDER(-2).GetPosicionCanton())

                'Asignamos la catenaria a ambos apoyos
                apoyoIZQ.SetCatenariaDER(catenaria, 0)
                apoyoDER.SetCatenariaIZQ(catenaria, 0)

                ' CalcularNEnApoyo runs once per apoyo: inside the loop for each left apoyo once
                ' its right catenaria is set, and after the loop for the last one.
                FPlanos.GetPerfil().CalcularNEnApoyo(numVano, listadoApoyosClonado)
            Next
            ' Ejecutamos el cálculo del último apoyo
            FPlanos.GetPerfil().CalcularNEnApoyo(listadoApoyosClonado.Count - 1, listadoApoyosClonado)
        Else
            'Sin vanos, creamos la estructura básica
            FPlanos.GetPerfil().CrearEstructuraBasica()
        End If

        ' After this the working list is copied into the central list, and every later step works
        ' on the rebuilt apoyos.
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_GUARDANDO_LISTADO_VANOS(1), 80)

        'Actualizamos los datos de los apoyos en el controlador central de datos con el listado clonado
        FPlanos.GetPerfil().ClonarListadoApoyos(listadoApoyosClonado, MConfiguracionEjecutable.General.GetListadoApoyos())

        'Eliminamos las cabezas de apoyo y catenarias secundarias de todos los apoyos
        FPlanos.GetPerfil().EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
        'Redibujamos el trazado
        FPlanos.GetPerfil().ReDibujar(True)
        'Renumeramos los apoyos
        FPlanos.GetPerfil().RenumerarApoyos(False, False)
        'Y establecemos los colores de los apoyos
        FPlanos.GetPerfil().ReColorearApoyos(False)

        'Actualizamos el trazado de la planta
        FPlanos.GetPlanta().ActualizarTrazadoPlantaTrasModListadoVanosOApoyos()

        'Se resincronizan los planos
        FPlanos.SincronizarPlanos(0, True)


        'Eliminamos las marcas de apoyo seleccionado
        FPlanos.GetPerfil().ResetearApoyosElegidosTodosApoyos()
        'Cambiamos el estado a no calculado
        MConfiguracionEjecutable.General.SetCalculosRealizados(False)
        'Cambiamos el modo de entrada de datos a modo vano
        MConfiguracionEjecutable.General.SetModoEntradaDatos(MClases_Genericas.EModoEntradaDatos.MODO_VANO)
    End Sub

    ''' <summary>
    ''' Convierte el desnivel introducido según la referencia configurada por el usuario al formato estándar.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    private Function DesnivelEnFormatoStandard(ByVal desnivel As Double, ByRef apoyoIZQ As MClases_Genericas.CApoyo, ByRef apoyoDER As MClases_Genericas.CApoyo) As Double
        ' The offset term is (GetAlturaUtil - GetLSuspMaxima(False)) of the left apoyo minus the
        ' same for the right one. With a typed 2 and an offset difference of 2, "cota 1 - cota 2 /
        ' A suelo" gives 4 and "cota 2 - cota 1 / A suelo" gives 0.
        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefDesnivel_EsCota1Cota2()) Then
            'cota 1 - cota 2
            If (Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefApoyo_EsAGrapa()) Then
                'referencia a suelo: se aplica el offset (alturaIzq-LSuspIzq)-(alturaDer-LSuspDer)
                Return desnivel + ((apoyoIZQ.GetAlturaUtil - apoyoIZQ.GetLSuspMaxima(False)) - (apoyoDER.GetAlturaUtil - apoyoDER.GetLSuspMaxima(False)))
            Else
                Return desnivel
            End If
        Else 'cota 2 - cota 1
            If (Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetCotaRefApoyo_EsAGrapa()) Then
                'referencia a suelo: se aplica el offset de los apoyos
                Return -desnivel + ((apoyoIZQ.GetAlturaUtil() - apoyoIZQ.GetLSuspMaxima(False)) - (apoyoDER.GetAlturaUtil() - apoyoDER.GetLSuspMaxima(False)))
            Else
                Return -desnivel
            End If
        End If

    End Function

    ''' <summary>
    ''' Inserta un nuevo vano en la posición indicada y crea el apoyo correspondiente en el listado clonado.
    ''' </summary>
    ''' <param name="posNuevoVano">Posición en la que va a ser insertado el nuevo vano. Si es la primera, el nuevo apoyo
    ''' pasa a ser el inicial de la línea; si es la última, el final.</param>
    ''' <param name="cogerZonaTuplaSiguiente">Si es verdadero, la zona se toma del vano que ocupa la posición; si no, del anterior.</param>
    ''' <remarks></remarks>
    private Sub InsertarVano(posNuevoVano As Integer, cogerZonaTuplaSiguiente As Boolean)
        Dim col As Integer = Me.DGVVanos.CurrentCell.ColumnIndex	'para recordar el valor de la columna de entrada
        Dim fila As DataRow = Me.DSVanos.Tables(0).NewRow()
        ' RecalcularIDApartirDe below overwrites this with posNuevoVano + 1.
        fila(0) = posNuevoVano
        fila(1) = ""
        fila(2) = ""
        ' From the Enter key on the last row, posNuevoVano equals the row count, so the zone has
        ' to come from the previous row.
        If cogerZonaTuplaSiguiente Then		'cogemos zona del vano de la posición en el dgv
            fila(4) = Me.DGVVanos.Rows(posNuevoVano).Cells(4).Value.ToString()
        Else 'cogemos zona del anterior vano en el dgv
            fila(4) = Me.DGVVanos.Rows(posNuevoVano - 1).Cells(4).Value.ToString()
        End If
        ' Row posNuevoVano is the span between apoyos posNuevoVano and posNuevoVano + 1. The apoyo
        ' list below grows by exactly one so it keeps one apoyo more than there are rows.
        Me.DSVanos.Tables(0).Rows.InsertAt(fila, posNuevoVano)
        RecalcularIDApartirDe(posNuevoVano)

        If esModoDatoVanoONinguno Then Me.BEliminarVano.Enabled = True
        'Asignamos el foco del datagrid y nos situamos en la longitud del nuevo vano
        Me.DGVVanos.Focus()
        Me.DGVVanos.CurrentCell = Me.DGVVanos.Rows(posNuevoVano).Cells(1)

        ' Tras añadir el dataRow, creamos el nuevo apoyo
        Dim apoyo As MClases_Genericas.CApoyo = Nothing
        Dim coordenada As MClases_Genericas.CPunto

        'Si nos piden insertar en la posición cero o al final cambia la situación, si no, es el caso normal
        If posNuevoVano = 0 Then
            ' At position 0 the new apoyo becomes the start of the line with the start/end
            ' function, and the old first apoyo drops to the default function.
            coordenada = New MClases_Genericas.CPunto(0.0, 0.0, 0.0)
            'Nos aseguramos que la distancia mínima al terreno sea igual o mayor de 10
            Dim dist_min_terr As Double = If(10 < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, 10)
            'El rango de las funciones útiles de apoyo es distinto entre RL y NL
            Dim funcionApoyoPrimerApoyoLinea As Integer = If(MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea, MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
            ' Names come from MaximaDenominacionApoyo + 1, not from the position. RenumerarApoyos
            ' renumbers them on acceptance.
            apoyo = New MClases_Genericas.CApoyo(coordenada, dist_min_terr, funcionApoyoPrimerApoyoLinea, False, Nothing, MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCrucetaPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexKTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetAlfaTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetSigmaTerreno(), CType(MaximaDenominacionApoyo() + 1, String), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido())
            listadoApoyosClonado.Insert(posNuevoVano, apoyo)
            If MConfiguracionEjecutable.General.EsModoNL Then		'NL
                'el apoyo que era el inicial pasa a tener la función por defecto
                listadoApoyosClonado(posNuevoVano + 1).SetIndexTipoYFuncionApoyoNL(MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT)
            Else 'RL
                'el apoyo que era el inicial pasa a tener la función por defecto
                listadoApoyosClonado(posNuevoVano + 1).SetIndexFuncion(MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT)
            End If

        ElseIf posNuevoVano = Me.DGVVanos.Rows.Count - 1 Then
            ' The row count is read after the insert, so this branch is an append. The new apoyo
            ' goes last and the old final apoyo takes the default function.
            coordenada = New MClases_Genericas.CPunto(0.0, 0.0, 0.0)
            'Nos aseguramos que la distancia mínima al terreno sea igual o mayor de 10
            Dim dist_min_terr As Double = If(10 < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, 10)
            'El rango de las funciones útiles de apoyo es distinto entre RL y NL
            Dim funcionApoyoUltimoApoyoLinea As Integer = If(MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea, MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
            apoyo = New MClases_Genericas.CApoyo(coordenada, dist_min_terr, funcionApoyoUltimoApoyoLinea, False, Nothing, MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCrucetaPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexKTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetAlfaTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetSigmaTerreno(), CType(MaximaDenominacionApoyo() + 1, String), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido())
            listadoApoyosClonado.Insert(posNuevoVano + 1, apoyo)	'para quedar una posición detrás
            If MConfiguracionEjecutable.General.EsModoNL Then		'NL
                'el apoyo que era el final pasa a tener la función por defecto
                listadoApoyosClonado(posNuevoVano).SetIndexTipoYFuncionApoyoNL(MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT)
            Else 'RL
                'el apoyo que era el final pasa a tener la función por defecto
                listadoApoyosClonado(posNuevoVano).SetIndexFuncion(MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT)
            End If

        Else
            ' In a middle insert the new apoyo goes between apoyos posNuevoVano and posNuevoVano +
            ' 1 with the default function. No existing apoyo changes function.
            coordenada = New MClases_Genericas.CPunto(0.0, 0.0, 0.0)
            'Nos aseguramos que la distancia mínima al terreno sea igual o mayor de 10
            Dim dist_min_terr As Double = If(10 < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, 10)
            apoyo = New MClases_Genericas.CApoyo(coordenada, dist_min_terr, MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT, False, Nothing, MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexCrucetaPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexKTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetAlfaTerreno(), MConfiguracionEjecutable.General.GetDatosGenerales().GetSigmaTerreno(), CType(MaximaDenominacionApoyo() + 1, String), MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido())
            listadoApoyosClonado.Insert(posNuevoVano + 1, apoyo)
        End If

    End Sub


    ''' <summary>
    ''' Elimina el vano actual y su apoyo final. Los apoyos extremos de la línea pasan a ser de fin de línea
    ''' y se recalculan los identificadores y las cotas a partir del vano eliminado.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub BEliminarVano_Click(sender As Object, e As EventArgs) Handles BEliminarVano.Click
        'Nos quedamos con la posición de la tupla a modificar y la columna actual
        Dim posTupla As Integer = Me.DGVVanos.CurrentCell.RowIndex
        Dim col As Integer = Me.DGVVanos.CurrentCell.ColumnIndex

        'Indicamos que estamos eliminando, para que no se lance la validación de la tupla
        eliminandoVano = True

        ' eliminandoVano is set before this removal, because removing the row moves the current
        ' row and can raise validation. The removal also drops the row from the grid through the
        ' binding.
        Me.DSVanos.Tables(0).Rows.RemoveAt(posTupla)
        'Al cambiar el número de vanos hay que recalcular los cantones
        hayQueCalcularCantones = True

        ' Deleting the only span removes both of its apoyos and leaves the line empty.
        If (Me.DGVVanos.Rows.Count = 0) Then
            ' Si quedan 0 vanos en la tabla la línea desaparece
            listadoApoyosClonado.Clear()
            Me.BEliminarVano.Enabled = False
        Else
            'Eliminamos el apoyo final del vano borrado
            listadoApoyosClonado.RemoveAt(posTupla + 1)
            ' Removing the span's right apoyo joins apoyo posTupla to the next one. After a delete
            ' at row 0 the first apoyo must be end-of-line. If posTupla is now the last index,
            ' that apoyo becomes the final one. Example: with 4 apoyos, deleting row 2 removes
            ' apoyo 3, and apoyo 2 becomes last. Both cases cannot match at once, since a single
            ' remaining span is handled by the Clear branch.
            If MConfiguracionEjecutable.General.EsModoNL() Then		'NL 
                Select Case posTupla
                    'Caso primer vano
                    Case 0
                        If Not listadoApoyosClonado(posTupla).EsApoyoFinDeLinea() Then
                            MsgBox(String.Format("El primer apoyo pasará a ser 'Fin de línea'.", MConfiguracion.FUNCIONES_APOYOS(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)), MsgBoxStyle.OkOnly, "")
                            listadoApoyosClonado(posTupla).SetIndexTipoYFuncionApoyoNL(MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea)
                        End If
                        'Caso último vano
                    Case listadoApoyosClonado.Count - 1
                        If Not listadoApoyosClonado(posTupla).EsApoyoFinDeLinea() Then
                            MsgBox(String.Format("El último apoyo pasará a ser 'Fin de línea'.", MConfiguracion.FUNCIONES_APOYOS(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)), MsgBoxStyle.OkOnly, "")
                            listadoApoyosClonado(posTupla).SetIndexTipoYFuncionApoyoNL(MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea)
                        End If
                End Select
            Else  'RL
                Select Case posTupla
                    'Caso primer vano
                    Case 0
                        If listadoApoyosClonado(posTupla).GetIndexFuncion() <> 3 Then      'función apoyo '3'= FIN LÍNEA
                            MsgBox(String.Format("El primer apoyo pasará a ser {0}.", MConfiguracion.FUNCIONES_APOYOS(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)), MsgBoxStyle.OkOnly, "")
                            listadoApoyosClonado(posTupla).SetIndexFuncion(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
                        End If

                        'Caso último vano
                    Case listadoApoyosClonado.Count - 1
                        If listadoApoyosClonado(posTupla).GetIndexFuncion() <> 3 Then   'función apoyo '3'= FIN LÍNEA
                            MsgBox(String.Format("El último apoyo pasará a ser {0}.", MConfiguracion.FUNCIONES_APOYOS(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)), MsgBoxStyle.OkOnly, "")
                            listadoApoyosClonado(posTupla).SetIndexFuncion(MConfiguracion.INDEX_FUNCION_APOYO_INICIAL_FINAL)
                        End If

                End Select
            End If

            'Si el apoyo ha quedado como el último de la línea, sus catenarias derechas ya no son válidas
            If (listadoApoyosClonado.Count > 0) AndAlso (posTupla = listadoApoyosClonado.Count - 1) Then
                ' The new final apoyo no longer starts a span, so its right-hand catenarias are
                ' cleared.
                For i As Integer = 0 To listadoApoyosClonado(posTupla).GetCatenariasDER.Count - 1
                    listadoApoyosClonado(posTupla).SetCatenariaDER(Nothing, i)
                Next i
            End If

            'Renumeramos los vanos y recalculamos las cotas
            RecalcularIDApartirDe(posTupla)
            ' Later apoyos now follow a different left apoyo, so IDs and elevations are redone
            ' from the deleted position on.
            ActualizarCotasAPartirDeVano(posTupla)
        End If

    End Sub

    ''' <summary>
    ''' Cuando cambia la cota del terreno del primer apoyo, se recalculan las cotas de los apoyos de toda la línea.
    ''' </summary>
    ''' <remarks></remarks>
    private Sub TBCotaTerrenoPrimerApoyo_KeyUp(sender As Object, e As KeyEventArgs) Handles TBCotaTerrenoPrimerApoyo.KeyUp
        ' This runs on every key release. While the text is not numeric, every elevation after the
        ' first apoyo becomes NaN and shows " - - - ".
        ActualizarCotasAPartirDeVano(0)
    End Sub

    private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        MExportarDataGridView.ExportarDGV(Me.DGVVanos, Nothing)
    End Sub
End Class
