Option Compare Text

''' <summary>
''' Formulario asociado para editar o visualizar los puntos que componen una traza de un perfil longitudinal.
''' </summary>
''' <remarks>
''' Ésta clase hace uso de un DataGridView y una tabla de datos (DataTable) donde son cargados los puntos. <para/>
''' Sólo se permitirá editar los puntos topográficos cuando esté activado el modo 'ModoDatosPuntosTopograficos' <para/>
''' </remarks>
Partial Friend Class FEditarPuntosTopograficos
    Private trazaPerfil As List(Of MClases_Genericas.CPuntoTopografico) = Nothing
    Private esModoDatoPuntosTop As Boolean = False
    Private celdaNivelContaminacion As ComboBox
    Private celdaCota As TextBox
    Private hayValoresCeldasIncorrectas As Boolean
    Private eliminandoPuntoTop As Boolean

    ''' <summary>
    ''' Indica si, en cada momento, la columna phAngulo contiene ángulos expresados en magnitud sexagesimal o centesimal.
    ''' </summary>
    ''' <remarks>
    ''' Sirve como un punto de referencia. <para/>
    ''' En la columna phAngulo del DataGridView puntosTopograficos, siempre habrá valores de ángulos en magnitud centesimal o sexagesimal 
    ''' Si los valores se actualizan este valor, automáticamente, el valor será distinto al anterior y viceversa.
    ''' </remarks>
    Private angulosSexagesimales As Boolean = True
    ''' <summary>
    ''' Dice si, en cada momento, la columna phAngulo contiene ángulos de tipo Desviado o Comprendido.
    ''' </summary>
    ''' <remarks>
    ''' Sirve como un punto de referencia. <para/>
    ''' En la columna phAngulo del DataGridView puntosTopograficos, siempre habrá valores de ángulos de tipo Desvio o Comprendido 
    ''' Si los valores se actualizan este valor, automáticamente, el valor será distinto al anterior y viceversa.
    ''' </remarks> 
    Private angulosDesvio As Boolean = True
    Private esPrimeraVez As Boolean = True

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Reinicio del formulario para que, cuando se muestre de nuevo, sea con nuevos datos.
    ''' </summary>
    Public Overloads Sub Show()
        ' The method is declared Overloads, not Overrides. Only calls made through this class's
        ' Show refresh trazaPerfil. ShowDialog, or a call through a Form reference, opens the form
        ' with the previous list.
        trazaPerfil = MConfiguracionEjecutable.General.GetTrazadoPerfil()
        MyBase.Show()
    End Sub

    Private Sub FEditPuntosTopograficos_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The If yields 0 or 1, which converts to False or True. Editing is allowed only when the
        ' mode is puntos topográficos or ninguno.
        esModoDatoPuntosTop = If(Not MConfiguracionEjecutable.General.EsModoDatosPuntosTopograficos() AndAlso Not MConfiguracionEjecutable.General.EsModoDatosNinguno(), 0, 1)
        NivelContaminaciónDataGridViewComboBoxColumn.DataSource = MConfiguracion.NIVELCONTAMINACION_PUNTO_TOPOGRAFICO 'Aqui cargamos las distintas opciones de niveles de contaminacion.
        ActualizarColumnHeaderAngulos()

        If Not esModoDatoPuntosTop Then
            'Llegará aquí cuando sólo se están visualizando datos cargados en memoria, NO cargando datos nuevos:
            DistanciaDataGridViewTextBoxColumn.ReadOnly = True
            AnguloDataGridViewTextBoxColumn.ReadOnly = True
            CotaDataGridViewTextBoxColumn.ReadOnly = True
            'Cambiamos el color del texto de las celdas que son de sólo lectura:
            DistanciaDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Gray
            AnguloDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Gray
            CotaDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Gray
            'Cambiamos el color de fondo al seleccionas celdas de sólo lectura:
            DistanciaDataGridViewTextBoxColumn.DefaultCellStyle.SelectionBackColor = Color.Red
            AnguloDataGridViewTextBoxColumn.DefaultCellStyle.SelectionBackColor = Color.Red
            CotaDataGridViewTextBoxColumn.DefaultCellStyle.SelectionBackColor = Color.Red
            'Cambiamos el color del texto al seleccionas celdas de sólo lectura:
            DistanciaDataGridViewTextBoxColumn.DefaultCellStyle.SelectionForeColor = Color.Yellow
            AnguloDataGridViewTextBoxColumn.DefaultCellStyle.SelectionForeColor = Color.Yellow
            CotaDataGridViewTextBoxColumn.DefaultCellStyle.SelectionForeColor = Color.Yellow
            BInsertarPuntoTopografico.Enabled = False : BEliminarPuntoTopografico.Enabled = False : BAgregarPuntoTopografico.Enabled = False
        Else
            DistanciaDataGridViewTextBoxColumn.ReadOnly = False
            AnguloDataGridViewTextBoxColumn.ReadOnly = False
            CotaDataGridViewTextBoxColumn.ReadOnly = False
            BInsertarPuntoTopografico.Enabled = True : BEliminarPuntoTopografico.Enabled = True : BAgregarPuntoTopografico.Enabled = True
            DistanciaDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Black
            AnguloDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Black
            CotaDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Black
        End If

        ' Cargar empties the table first, so each Shown reloads from trazaPerfil and discards
        ' earlier edits.
        Cargar()
        hayValoresCeldasIncorrectas = False 'Ponemos la variable a false, porque ya hemos cargado los datos. 

        If DGVPuntosTopograficos.Rows.Count > 0 Then
            ' Row 0 is the origin: its name and distance stay read-only. These are per-cell
            ' styles, so they are applied again after each reload.
            PropiedadesTuplaPuntoOrigen()
            DGVPuntosTopograficos.CurrentCell = DGVPuntosTopograficos.Rows(0).Cells(3)
            DGVPuntosTopograficos.BeginEdit(True)
        End If
    End Sub

    Private Sub Cargar()
        ' Zona and Nivel contaminación are hidden in NL mode, yet their cells are still filled
        ' below.
        DGVPuntosTopograficos.Columns.Item(4).Visible = Not MConfiguracionEjecutable.General.EsModoNL()
        DGVPuntosTopograficos.Columns.Item(5).Visible = Not MConfiguracionEjecutable.General.EsModoNL()

        If Not IsNothing(trazaPerfil) Then
            VaciarTablaPuntosTopograficos()

            ' The Distancia column holds the step from the previous point, not the abscissa. For X
            ' = 0, 50 and 120 the rows show 0, 50 and 70. distanciaAcumulada starts at 0, so the
            ' first row keeps its own X.
            Dim distanciaAcumulada As Double
            Dim angulo As Double
            Dim celdaZona As DataGridViewComboBoxCell
            For Each ptoTopo As MClases_Genericas.CPuntoTopografico In trazaPerfil
                ' Angles are read as sexagesimal desvío and converted in the same order as in
                ' ActualizarAngulosSegunConfiguracionGen: magnitude first, then type, with the
                ' type conversion told the resulting magnitude.
                angulo = ptoTopo.GetAnguloSexagDesvio()

                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then
                    angulo = MFuncionesGenericas.SexagACent(ptoTopo.GetAnguloSexagDesvio()) 'Hay que convertir el angulo a centesimal.
                End If
                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then
                    angulo = MFuncionesGenericas.DesvioAComprendido(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), angulo)
                End If

                If esModoDatoPuntosTop Then 'Cuando editamos los puntos topográficos hay que trabajar con valores sin redondear.
                    DSPuntosTopograficos.Tables(0).Rows.Add(New Object() _
                                                        {ptoTopo.GetDenominacion(), ptoTopo.GetCoordenadas.GetX() - distanciaAcumulada, angulo, _
                                                         ptoTopo.GetCoordenadas.GetZ(), "", ptoTopo.GetNivelContaminacion()})
                Else 'Sólo cuando visualizamos los puntos topográficos hay que trabajar con valores redondeados. El usuario no puede editarlos.
                    DSPuntosTopograficos.Tables(0).Rows.Add(New Object() _
                                                        {ptoTopo.GetDenominacion(), Math.Round(ptoTopo.GetCoordenadas.GetX() - distanciaAcumulada, 3), Math.Round(angulo, 3), _
                                                         Math.Round(ptoTopo.GetCoordenadas.GetZ(), 3), "", ptoTopo.GetNivelContaminacion()})
                End If

                'Actualizamos el combo de la celda Zona para que se muestre la zona que contiene al punto topográfico
                'que estamos insertando en el datatable.
                celdaZona = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(4) : celdaZona.Items.Clear() 'Cargamos el combo correctamente.
                ' Zone items are per cell. The value set at 713 from GetTextZona must match one of
                ' the items added here; otherwise the combo cell raises DataError when it is
                ' drawn. Outside NL mode the items are the zone computed from the point's Z plus
                ' the fixed entry ZONAS_COTA(3).
                If MConfiguracionEjecutable.General.EsModoNL() Then
                    For Each zona As MClases_Genericas_NL.CZonaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetZonasNL() 'Llegará aqúi sólo si el modo de trabajo es NL.
                        celdaZona.Items.Add(zona.GetDenominacion())
                    Next
                Else
                    'Habitual: Añadimos la cota del punto topográfico 'y' la zona obligatoria.
                    celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(MFuncionesGenericas.CalcularIndexZonaSegunCota(ptoTopo.GetCoordenadas.GetZ()))) : celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(3))
                End If
                celdaZona.Value = ptoTopo.GetTextZona() 'Ponemos el valor de la zona a la fila recién insertada.

                'Actualizamos el valor de la distanciaAcumulada que es el valor anterior
                'de la distancia respecto al origen para poder calcular las distancias al siguiente punto.
                distanciaAcumulada = ptoTopo.GetCoordenadas.GetX()
            Next

            ' Limits Denominación (column 0) input to 50 characters. This is set only when
            ' trazaPerfil is not Nothing.
            Dim columnaSexagesimal As DataGridViewTextBoxColumn = DGVPuntosTopograficos.Columns(0) : columnaSexagesimal.MaxInputLength = 50
        End If
    End Sub

    Private Sub PropiedadesTuplaPuntoOrigen()
        DGVPuntosTopograficos.Rows(0).Cells(0).ReadOnly = True
        DGVPuntosTopograficos.Rows(0).Cells(0).Style.ForeColor = Color.Gray
        DGVPuntosTopograficos.Rows(0).Cells(0).Style.SelectionBackColor = Color.Red
        DGVPuntosTopograficos.Rows(0).Cells(0).Style.SelectionForeColor = Color.Yellow
        DGVPuntosTopograficos.Rows(0).Cells(1).ReadOnly = True
        DGVPuntosTopograficos.Rows(0).Cells(1).Style.ForeColor = Color.Gray
        DGVPuntosTopograficos.Rows(0).Cells(1).Style.SelectionBackColor = Color.Red
        DGVPuntosTopograficos.Rows(0).Cells(1).Style.SelectionForeColor = Color.Yellow
    End Sub

    Private Sub VaciarTablaPuntosTopograficos()
        DSPuntosTopograficos.Tables.Item(0).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Método que comprueba si el control Navegador no está centrado y lo centra.
    ''' </summary>
    ''' <remarks>
    ''' OJO: dicho control NO ha de tener establecida la propiedad Padding a 0, ya que falla. <para/>
    ''' </remarks>
    Private Sub RedimensionandoFormulario(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' Uses integer division. With a parent client width of 678 and a navigator width of 302,
        ' Left is 188.
        If Not IsNothing(Navegador.Parent) Then Navegador.Left = (Navegador.Parent.ClientSize.Width - Navegador.Width) \ 2
    End Sub

    Private Sub EntrandoEnFilaPuntoTopografico(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVPuntosTopograficos.RowEnter
        If e.RowIndex = 0 OrElse Not esModoDatoPuntosTop Then
            BEliminarPuntoTopografico.Enabled = False
        Else : BEliminarPuntoTopografico.Enabled = True
        End If
    End Sub

    Private Sub FiltraZonasSegunCota(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Hooked only outside NL mode (see EditingControlShowing). On each key release in the Cota
        ' editor the zone list is rebuilt from the typed value. A previous choice of ZONAS_COTA(3)
        ' is kept; any other zone follows the new height.
        If Not IsNothing(celdaCota) AndAlso DGVPuntosTopograficos.CurrentCell.ColumnIndex = 3 AndAlso Not String.IsNullOrEmpty(celdaCota.Text) AndAlso IsNumeric(celdaCota.Text) Then
            Dim celdaZona As DataGridViewComboBoxCell = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.CurrentRow.Index).Cells(4)
            Dim zonaAnterior As String = celdaZona.Value.ToString() : celdaZona.Items.Clear() 'Recogemos el valor a asignar al final.
            celdaZona.Items.Add(MFuncionesGenericas.CalcularTextoZonaSegunCota(celdaCota.Text)) : celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(3))
            If zonaAnterior = MConfiguracion.ZONAS_COTA(3) Then 'Ponemos el valor del nivel de contaminación seleccionado por el usuario anteriormente.
                celdaZona.Value = MConfiguracion.ZONAS_COTA(3)
            Else
                celdaZona.Value = MFuncionesGenericas.CalcularTextoZonaSegunCota(celdaCota.Text)
            End If
        End If
    End Sub

    Private Sub EditandoControlDelPuntoTopografico(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVPuntosTopograficos.EditingControlShowing
        Select Case DGVPuntosTopograficos.CurrentCell.ColumnIndex
            Case 5 'Selecciona el control de edición asociado a la columna del nivel de contaminación.
                ' Only one combo editor is tracked. It is reassigned every time a column 5 cell
                ' enters edit mode.
                celdaNivelContaminacion = e.Control 'Nos cogemos el control donde se va a editar la celda para todos los puntos topográficos en global.
                If Not IsNothing(celdaNivelContaminacion) Then
                    RemoveHandler celdaNivelContaminacion.SelectedValueChanged, AddressOf ModificaContaminacionEnSucesivos
                    AddHandler celdaNivelContaminacion.SelectedValueChanged, AddressOf ModificaContaminacionEnSucesivos
                End If
            Case 3 'Selecciona el control de edición asociado a la celda de las cotas
                celdaCota = e.Control
                If Not IsNothing(celdaCota) AndAlso Not MConfiguracionEjecutable.General.EsModoNL() Then 'Llegará aqúi sólo si el modo de trabajo NO es NL.
                    RemoveHandler celdaCota.KeyUp, AddressOf FiltraZonasSegunCota
                    AddHandler celdaCota.KeyUp, AddressOf FiltraZonasSegunCota
                End If
        End Select
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV : AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV 'Aseguro que no va a haber duplicidades del handler.
    End Sub

    Private Sub ModificaContaminacionEnSucesivos(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'El evento debe saltar cuando esté el foco sobre un control de contaminación del DGV.
        If Not IsNothing(celdaNivelContaminacion) Then
            If Not String.IsNullOrEmpty(Convert.ToString(celdaNivelContaminacion.SelectedValue)) Then
                Dim filaActual As Integer = DGVPuntosTopograficos.CurrentCell.RowIndex
                ' Picking a level copies it to the current row and every row below it; rows above
                ' keep theirs. On the last row the loop is skipped, and the cell still receives
                ' the value through its own commit.
                If filaActual < DGVPuntosTopograficos.Rows.Count - 1 Then 'Llegará aquí cuando la fila no es la última.
                    For i As Integer = filaActual To DGVPuntosTopograficos.Rows.Count - 1
                        DGVPuntosTopograficos.Rows(i).Cells(5).Value = celdaNivelContaminacion.SelectedValue
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub ValidarCaracterEnDGV(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Validaciones para las columnas numéricas de distancia, ángulo y cota:
        If (DGVPuntosTopograficos.CurrentCell.ColumnIndex = 1 Or DGVPuntosTopograficos.CurrentCell.ColumnIndex = 2 Or DGVPuntosTopograficos.CurrentCell.ColumnIndex = 3) Then
            If e.KeyChar = "." Then 'Cambiamos un punto por coma en la posición decimal del número. No hay problema porque ningún país español usa el punto como separadores de miles (que produciría ambigüedad).
                e.KeyChar = ","
            ElseIf DGVPuntosTopograficos.CurrentCell.ColumnIndex = 2 OrElse DGVPuntosTopograficos.CurrentCell.ColumnIndex = 3 Then
                'En las columnas del ángulo y de la cota se admiten también números negativos.
                If (e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso e.KeyChar <> "-") And Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            Else : If e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Names are compared trimmed and upper-cased, so "p1" and " P1 " count as duplicates. The
    ''' Denominación column has the default String type, so numeric names written by Renumerar or
    ''' the add buttons are compared as text.
    ''' </summary>
    Private Function ExisteDenominacionDuplicada() As Boolean
        Dim hasNombres As New HashSet(Of String) 'Cargamos la lista con los nombres de los puntos topográficos.
        Dim datosColEnumerables = From row In DSPuntosTopograficos.Tables(0)
                                  Select row.Field(Of String)("Denominación") 'Creamos un objeto donde cargamos los datos a comprobar con Linq. Es IEnumerable.
        For Each dato As String In datosColEnumerables
            dato = Trim(UCase(dato))
            If Not hasNombres.Add(dato) Then
                hasNombres.Clear()
                MsgBox(String.Format("El campo 'denominación' ha de ser único. Valor '{0}' duplicado.", dato), MsgBoxStyle.Critical, "Denominación duplicada")
                Return True
            End If
        Next
        hasNombres.Clear()
        Return False
    End Function 'ExisteDenominacionDuplicada

    Private Sub CerrandoFormularioPuntosTopograficos(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, Aceptar included. BAceptar_Click hands the table to
        ' CargarTrazadoModUsuario before Me.Close reaches this point.
        VaciarTablaPuntosTopograficos()
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub ValidarTuplaPuntoTopografico(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGVPuntosTopograficos.RowValidating
        If HayErrorEnTuplaPuntoTopografico() Then e.Cancel = True
    End Sub

    Private Function HayErrorEnTuplaPuntoTopografico() As Boolean
        hayValoresCeldasIncorrectas = False 'Ponemos (o forzamos) la variable a false.
        'Se validan todas las columnas de la fila actual, de izquierda a derecha.
        If Not BCancelar.Focused AndAlso Not eliminandoPuntoTop Then
            'En todas las columnas se comprueba que haya un valor. En las columnas 1 a 3 también se comprueba que sea numérico.
            Dim columna As Integer = 0
            Dim valorCelda As DataGridViewCell
            ' Every column from 0 to 5 must be non-empty, and only columns 1 to 3 must be numeric.
            ' The loop stops at the first failing column and leaves columna on it, so focus
            ' returns to that cell.
            Do
                valorCelda = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.CurrentCell.RowIndex).Cells(columna)
                If String.IsNullOrEmpty(Convert.ToString(valorCelda.Value)) Then
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVPuntosTopograficos.Columns(valorCelda.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                    hayValoresCeldasIncorrectas = True : Exit Do
                End If
                If columna < 4 Then
                    If columna > 0 AndAlso Not IsNumeric(valorCelda.Value) Then
                        MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVPuntosTopograficos.Columns(valorCelda.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                        hayValoresCeldasIncorrectas = True : Exit Do
                    End If
                End If
                columna += 1
            Loop While columna <= 5
            ' While this is True, the add and insert buttons refuse to add a row.
            If hayValoresCeldasIncorrectas Then
                'Implementamos getFocus, porque la fila NO puede ser abandonada hasta que todas las celdas sean correctas.
                DGVPuntosTopograficos.CurrentCell = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.CurrentRow.Index).Cells(columna)
                DGVPuntosTopograficos.BeginEdit(True)
            End If
        End If
        ' The delete flag covers only one validation pass. It is cleared on every call, whether or
        ' not the checks ran.
        eliminandoPuntoTop = False
        Return hayValoresCeldasIncorrectas
    End Function

    Private Sub InsertarPuntoTopografico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarPuntoTopografico.Click
        Dim controlActivo As Control = Me.ActiveControl
        ' Moving focus off the grid raises RowValidating, which updates
        ' hayValoresCeldasIncorrectas before it is read below.
        BAceptar.Focus()

        If Not hayValoresCeldasIncorrectas Then
            ' Appends the row at the end of the table. At least one row must exist, because the
            ' new row copies the last row's pollution level. The name is Rows.Count + 1, for
            ' example 5 when four rows exist.
            DSPuntosTopograficos.Tables(0).Rows.Add(New Object() {DGVPuntosTopograficos.Rows.Count + 1, 100.0, AnguloDefaultInicial(), 0.0, "", DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(5).Value})
            'Actualizamos el combo de la celda Zona para que sea el elemento 'cota' por defecto.
            Dim celdaZona As DataGridViewComboBoxCell = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(4) : celdaZona.Items.Clear() 'Hay que vaciar el combobox para cargarlo correctamente.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                For Each zona As MClases_Genericas_NL.CZonaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetZonasNL() 'Llegará aqúi sólo si el modo de trabajo es NL.
                    celdaZona.Items.Add(zona.GetDenominacion())
                Next
                If celdaZona.Items.Count > 0 Then celdaZona.Value = celdaZona.Items(0).ToString() 'Escribimos el primer elemento ubicado en la parte superior del combobox.
            Else
                'Habitual: Añadimos la cota y la zona obligatoria.
                celdaZona.Items.Add(MFuncionesGenericas.CalcularTextoZonaSegunCota(0)) : celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(3))
                celdaZona.Value = MFuncionesGenericas.CalcularTextoZonaSegunCota(0)
            End If
            DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(0).Selected = True 'No se deselecciona este punto porque se podría volver atrás.
        End If
    End Sub

    Private Sub InsertarPuntoTopografico()
        ' Validates the current row directly instead of through a focus change, because this path
        ' runs from ProcessCmdKey while the grid keeps focus.
        If Not HayErrorEnTuplaPuntoTopografico() Then
            DSPuntosTopograficos.Tables(0).Rows.Add(New Object() {DGVPuntosTopograficos.Rows.Count + 1, 100.0, AnguloDefaultInicial(), 0.0, "", DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(5).Value})
            Dim tupla As DataGridViewRow = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1)
            'Actualizamos el combo de la celda Zona para que sea el elemento 'cota' por defecto.
            Dim celdaZona As DataGridViewComboBoxCell = tupla.Cells(4) : celdaZona.Items.Clear() 'Cargamos el combo correctamente.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                For Each zona As MClases_Genericas_NL.CZonaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetZonasNL() 'Llegará aqúi sólo si el modo de trabajo es NL.
                    celdaZona.Items.Add(zona.GetDenominacion())
                Next
                If celdaZona.Items.Count > 0 Then celdaZona.Value = celdaZona.Items(0).ToString() 'Escribimos el primer elemento ubicado en la parte superior del combobox.
            Else
                'Habitual: Añadimos la cota y la zona obligatoria.
                celdaZona.Items.Add(MFuncionesGenericas.CalcularTextoZonaSegunCota(0)) : celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(3))
                celdaZona.Value = MFuncionesGenericas.CalcularTextoZonaSegunCota(0)
            End If
            tupla.Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' 180 and 200 are a half turn in sexagesimal and centesimal units. 0.0 is used for desvío in
    ''' either unit.
    ''' </summary>
    Private Function AnguloDefaultInicial() As Object
        If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then : Return 0.0
        ElseIf MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then : Return 180
        Else : Return 200
        End If
    End Function

    Private Sub AgregarPuntoTopografico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgregarPuntoTopografico.Click
        Dim controlActivo As Control = Me.ActiveControl
        BAceptar.Focus()

        If Not hayValoresCeldasIncorrectas Then
            Dim nuevaTupla As DataRow = DSPuntosTopograficos.Tables(0).NewRow()
            ' Inserts right after the current row. Grid and DataTable indexes match only while the
            ' view stays unsorted; InsertAt and Rows(indiceTupla) rely on that. Every column here
            ' is unsortable and no sort is set on the binding.
            Dim indiceTupla As Integer = DGVPuntosTopograficos.CurrentRow.Index + 1
            nuevaTupla(0) = DGVPuntosTopograficos.Rows.Count + 1
            nuevaTupla(1) = 100.0
            nuevaTupla(2) = AnguloDefaultInicial()
            nuevaTupla(3) = 0.0
            nuevaTupla(4) = ""
            ' The pollution level comes from the last row, not the current one. The name
            ' Rows.Count + 1 may already exist, and such a duplicate is caught only at Aceptar.
            nuevaTupla(5) = DGVPuntosTopograficos.Rows(DGVPuntosTopograficos.Rows.Count - 1).Cells(5).Value
            DSPuntosTopograficos.Tables(0).Rows.InsertAt(nuevaTupla, indiceTupla)
            'Actualizamos el combo de la celda Zona para que sea el elemento 'cota' por defecto.
            Dim celdaZona As DataGridViewComboBoxCell = DGVPuntosTopograficos.Rows(indiceTupla).Cells(4) : celdaZona.Items.Clear() 'Cargamos el combo correctamente.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                For Each zona As MClases_Genericas_NL.CZonaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetZonasNL() 'Llegará aqúi sólo si el modo de trabajo es NL.
                    celdaZona.Items.Add(zona.GetDenominacion())
                Next
                If celdaZona.Items.Count > 0 Then celdaZona.Value = celdaZona.Items(0).ToString() 'Escribimos el primer elemento ubicado en la parte superior del combobox.
            Else
                'Habitual: Añadimos la cota y la zona obligatoria.
                celdaZona.Items.Add(MFuncionesGenericas.CalcularTextoZonaSegunCota(0)) : celdaZona.Items.Add(MConfiguracion.ZONAS_COTA(3))
                celdaZona.Value = MFuncionesGenericas.CalcularTextoZonaSegunCota(0)
            End If
            DGVPuntosTopograficos.Rows(indiceTupla).Cells(0).Selected = True 'No se deselecciona este punto porque se podría volver atrás.
        End If
    End Sub

    Private Sub RenumerarDenominacion(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRenumerar.Click
        Dim i As Integer = 0
        ' Requires at least one row. Four rows become "Punto Origen", 2, 3 and 4: the origin has
        ' no number and the rest take their 1-based position.
        DGVPuntosTopograficos.Rows(i).Cells(0).Value = "Punto Origen"
        While i < DGVPuntosTopograficos.Rows.Count - 1
            i += 1
            DGVPuntosTopograficos.Rows(i).Cells(0).Value = i + 1
        End While
    End Sub

    Private Sub EliminarPuntoTopografico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarPuntoTopografico.Click
        Dim currentRowIndex, currentColumnIndex As Integer
        ' Deleting the last row moves focus up one. Otherwise the row that slides into the deleted
        ' index gets the focus. RowEnter disables this button on row 0, so the origin row stays.
        If DGVPuntosTopograficos.CurrentCell.RowIndex = DGVPuntosTopograficos.Rows.Count - 1 Then
            'Cuando borramos el último punto topográfico de la tabla, el foco debe ir al punto inmediatamente superior.
            currentRowIndex = DGVPuntosTopograficos.CurrentCell.RowIndex - 1
        Else
            'Cuando borramos un punto intermedio, el foco debe ir en el punto actual punto tras el borrado.
            currentRowIndex = DGVPuntosTopograficos.CurrentCell.RowIndex
        End If
        currentColumnIndex = DGVPuntosTopograficos.CurrentCell.ColumnIndex

        ' Read once and cleared by HayErrorEnTuplaPuntoTopografico, so only the validation raised
        ' by this removal is skipped.
        eliminandoPuntoTop = True 'Evitamos que compruebe el valor del punto topográfico que estamos borrando.
        DGVPuntosTopograficos.Rows.Remove(DGVPuntosTopograficos.CurrentRow)
        DGVPuntosTopograficos.Rows(currentRowIndex).Cells(currentColumnIndex).Selected = True 'No se deselecciona este punto porque se podría volver atrás.
    End Sub

    ''' <summary>
    ''' Método que transforma los ángulos sexagesimales/comprendidos de los puntos topográficos de acuerdo a la configuración general actualizada.
    ''' </summary>
    ''' <remarks>Este método se llamará siempre que, el formulario de Configuración General sólo cuando éste actualice los parámetros los puntos topográficos.</remarks>
    Public Sub ActualizarAngulosSegunConfiguracionGen()
        ' Los valores del ángulo se pasarán de sexagesimales a centesimales, si es que deben serlo, y de codificación comprendido a desvio o simplemente, no se hará nada.                        
        Dim angulo As Double = 0
        For i As Integer = 0 To DGVPuntosTopograficos.Rows.Count - 1
            angulo = DGVPuntosTopograficos.Rows(i).Cells(2).Value
            'Transformamos el ángulo de sexagesimal a centesimal o viceversa.      
            If angulosSexagesimales Then
                'Llegará aquí si el ángulo está en sexagesimal (siempre lo estará).
                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then
                    angulo = MFuncionesGenericas.SexagACent(angulo)
                End If
            Else
                'Llegará aquí si el ángulo está en centesimal (nunca llegará, ahora se trabaja con ángulos de tipo sexagesimal).
                If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then
                    angulo = MFuncionesGenericas.CentASexag(angulo)
                End If
            End If
            'Transformamos el ángulo de desvío a comprendido o viceversa.
            If angulosDesvio Then
                'Llegará aquí si el ángulo está en desvío (siempre lo estará).
                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then
                    angulo = MFuncionesGenericas.DesvioAComprendido(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), angulo)
                End If
            Else
                'Llegará aquí si el ángulo está en comprendido (nunca llegará, ahora se trabaja con ángulos de tipo desvío).
                If MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then
                    angulo = MFuncionesGenericas.ComprendidoADesvio(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), angulo)
                End If
            End If
            'Actualizamos el ángulo.            
            DGVPuntosTopograficos.Rows(i).Cells(2).Value = angulo
        Next

        ' Must run after the loop. The loop reads angulosSexagesimales and angulosDesvio as the
        ' units the column holds now, and this call overwrites them with the new configuration. If
        ' it ran first, every row would already look converted and nothing would change.
        ActualizarColumnHeaderAngulos() 'Actualizamos la cabecera de la columna del ángulo, para que aparezca con las nuevas variantes.
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Duplicate names, then each row's check (Mono's grid raises no RowValidating).
        If Not ExisteDenominacionDuplicada() AndAlso MFuncionesGenericas.FilasValidas(DGVPuntosTopograficos, 0, AddressOf ValidarTuplaPuntoTopografico) Then
            FPlanos.GetPerfil().CargarTrazadoModUsuario(DSPuntosTopograficos.Tables(0))
            FControladorMDI.RefrescarTitulo()
            FPlanos.HabilitarONoBotonesModoManual(True)
            FControladorMDI.ComprobarHabilitacionBotonesMenuApp() 'Comprobamos si estamos en estado inicial.
            Me.Close()
        End If
    End Sub

    Private Sub ActualizarColumnHeaderAngulos()
        ' These two flags record the unit now shown in the angle column, and
        ' ActualizarAngulosSegunConfiguracionGen reads them before calling this. With sexagesimal
        ' desvío the header reads "Ángulo(Sexag. ,  Desvio)".
        angulosSexagesimales = MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal()
        If angulosSexagesimales Then
            AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo(Sexag. , "
        Else
            AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo (Cent. , "
        End If
        angulosDesvio = MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio()
        If angulosDesvio Then
            AnguloDataGridViewTextBoxColumn.HeaderText = AnguloDataGridViewTextBoxColumn.HeaderText & " Desvio)"
        Else
            AnguloDataGridViewTextBoxColumn.HeaderText = AnguloDataGridViewTextBoxColumn.HeaderText & " Comprendido)"
        End If
    End Sub

    ''' <summary>
    ''' Modificación de la tecla RETURN para que se use como movimiento entre celdas del DataGridView.
    ''' </summary>
    ''' <param name="msg">Information</param>
    ''' <param name="keyData">Information</param>
    ''' <returns>Returns mhTRUE</returns>
    ''' <remarks> 
    ''' El método ProcessCmdKey() sólo se llama UNA VEZ antes del evento keyDown(de la clase principal).
    ''' Si, por ejemplo, en el tratamiento de la tecla pulsada, queremos cambiar el foco, tenemos que llamar siempre
    ''' a la función base para evitar que el evento keydown actúe con la tecla impulsada.
    ''' </remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            DGVPuntosTopograficos.CancelEdit()
            ' Escape turns off grid validation so the close that follows, done by the form-level
            ' KeyDown seen through KeyPreview, is not stopped by RowValidating. Load sets it back
            ' to True. Returning False lets the key reach that KeyDown handler.
            DGVPuntosTopograficos.CausesValidation = False
            Return False
        ElseIf Not DGVPuntosTopograficos.Focused AndAlso Not DGVPuntosTopograficos.IsCurrentCellInEditMode Or DGVPuntosTopograficos.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        ElseIf keyData = Keys.Return Then
            'Movemos el punto actual a la siguiente celda teniendo en cuenta que, si no hay más celdas a la derecha,
            'ponemos el foco a la derecha de la celda posterior.
            Dim celdaActual As DataGridViewCell = DGVPuntosTopograficos.CurrentCell
            Dim posicionColumna As Integer = celdaActual.ColumnIndex
            Dim posicionFila As Integer = celdaActual.RowIndex

            ' Return moves one cell right and wraps to the first column of the next row. Any
            ' exception raised while changing the current cell is swallowed, and focus stays where
            ' it was.
            If posicionColumna = DGVPuntosTopograficos.Columns.Count - 1 Then
                If posicionFila <> DGVPuntosTopograficos.Rows.Count - 1 Then
                    Try
                        DGVPuntosTopograficos.CurrentCell = DGVPuntosTopograficos.Rows(posicionFila + 1).Cells(0)
                    Catch : End Try
                Else
                    If esModoDatoPuntosTop Then
                        ' Return on the last column of the last row validates the current row and
                        ' appends a new one, but only in edit mode. In view mode the key does
                        ' nothing and is still consumed.
                        InsertarPuntoTopografico()
                    End If
                End If
            Else
                Try
                    DGVPuntosTopograficos.CurrentCell = DGVPuntosTopograficos.Rows(posicionFila).Cells(posicionColumna + 1)
                Catch : End Try
            End If
            Return True 'Le indicamos al sistema que ya se ha cambiado el foco y que, por tanto, NO se traslade a siguiente celda.
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function 'ProcessCmdKey

    Private Sub FEditarPuntosTopograficos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then
            ' Scaling runs once per instance, so a repeated Load does not scale the form twice.
            MFuncionesGenericas.EscalarFormulario(Me) : esPrimeraVez = False
        End If
        DGVPuntosTopograficos.CausesValidation = True
    End Sub

    ''' <summary>
    ''' Modificación de formateo para eliminar espacios en blanco tras y tras un valor de una columna de cada fila.
    ''' </summary>
    ''' <remarks>
    ''' Cuando pegamos desde el Excel algunos valores de una fila al DataGridView(DGV), el Excel 'captura' también los espacios en blancos. 
    ''' Eso ocurre hasta en tipos de datos Double. Un ejemplo DTO: es-Mx	es-AR	es-BO	es-CL	es-CO	es-CR	es-DO	es-HN	etc. ... 
    ''' buscar en: http://msdn.microsoft.com/en-us/library/system.globalization.cultureinfo.aspx
    ''' </remarks>
    Private Sub DGVPuntosTopograficos_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVPuntosTopograficos.CellFormatting
        ' Only the displayed text is trimmed; the value stored in the DataTable keeps its spaces.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H10 is the Win32 WM_CLOSE message. Focusing Cancel before the base handler runs makes
        ' the grid lose focus and raise RowValidating while BCancelar is focused.
        ' HayErrorEnTuplaPuntoTopografico then skips its checks, so an incomplete row cannot block
        ' closing.
        If m.Msg = &H10 Then
            BCancelar.Focus() 'Pasar foco al botón cancelar, para que el DGV pierda el foco y salten validaciones.
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub FEditarPuntosTopograficos_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.VerificarNumVentanasAbiertas()
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    Private Sub FEditarPunosTopograficos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Evento que hace que la edición en una celda del DGV sea inmediata
    ''' </summary>
    ''' <remarks>
    ''' Cuando existen conflictos con validaciones o se quiere capturar algún valor inmediatamente después del cambio hecho por el usuario
    ''' en una celda, necesitamos usar éste evento. <para/>
    ''' Especialmente, el comportamiento por defecto del DGV cuando la edición es tipo EditMode.EditOnEnter, altera, a veces, los objetos de la 
    ''' variable DSPuntosTopograficos   
    ''' </remarks>
    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGVPuntosTopograficos.CurrentCellDirtyStateChanged
        If DGVPuntosTopograficos.IsCurrentCellDirty Then
            ' Commits every change at once, so the DataTable and handlers such as
            ' ModificaContaminacionEnSucesivos see the value before the cell is left.
            DGVPuntosTopograficos.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub
End Class
