Imports MClases_Genericas_NL

''' <summary>
''' Formulario cuya misión es introducir las condiciones de clima a tener en cuenta durante el cálculo de fluencia y carga
''' del Modelo de Simple Corresponcia
''' </summary>
''' <remarks></remarks>
Public Class FCondicionesClimaFluenciaYCarga_NL

    Private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Indexed by the same zone position as the tabs and the DataSet tables.
    ''' </summary>
    Private condicionesClimaFluenciaCarga As List(Of CCondicionClimaFluenciaCargaNL)
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL

    ' Postión en la que se encuentra la tabla
    Private posZonaActual As Integer
    ' Casos de climas para fluencia lenta
    Private climasParaFluenciaLenta As String()

    ''' <summary>
    ''' Construtor. Inicializa el formulario
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        InitializeComponent()

        ' Double buffering avoids flicker when the shared controls move between tabs.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub
    ''' <summary>
    ''' Muestra el formulario
    ''' </summary>
    ''' <param name="parametrosDeCalculoNL">Parámetros de cálculo de la estructura de la línea</param>
    ''' <returns>DialogResult.OK si el usuario ha pulsado aceptar, DialogResult.Cancel en el resto de casos</returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL) As DialogResult

        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        condicionesClimaFluenciaCarga = parametrosDeCalculoNL.GetCondicionesClimaFluenciaCargaNL()

        Me.Cargar()

        Return MyBase.ShowDialog()

    End Function

    Private Sub FCriteriosTraccion_NL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Escala los controles del formulario en función de la resolución con la que se está trabajando
        If esPrimeraVez Then

            EscalarFormulario(CType(Me, Form))
            esPrimeraVez = False
        End If

    End Sub


    Private Sub Cargar()

        ' Inicializa la posición actual
        Me.posZonaActual = 0

        Dim tpg As TabPage = Nothing
        Dim zona As CZonaNL = Nothing
        Dim dst As DataTable = Nothing

        ' Limpia el tab control y el combo
        Me.TCControlZonas.TabPages.Clear()
        Me.CBCasosClimaFluenciaLenta.Items.Clear()

        ' With no zones only Cancel is available, so nothing can be saved.
        If Me.parametrosDeCalculoNL.GetZonasNL().Count > 0 Then
            Me.CBCasosClimaFluenciaLenta.Enabled = True


            ' Si hay datos de zonas..
            Me.climasParaFluenciaLenta = New String(Me.parametrosDeCalculoNL.GetZonasNL().Count - 1) {}

            For ind As Integer = 0 To Me.parametrosDeCalculoNL.GetZonasNL().Count - 1

                ' Zone 0 uses the designer table "Table". Every later zone gets a schema clone
                ' named by its position: for ind = 1 that is "Table" & 2 = "Table2". The table
                ' index must equal the zone index, because RellenarTabla, Guardar and the
                ' Deselected handler all look tables up by position.
                If (ind > 0) Then
                    'Si el indice es mayor que 0 quiere decir que ya no puede clonar mas veces la tabla por lo que la duplica
                    dst = Me.DSClimaDespuesDeCarga.Tables(0).Clone
                    With dst
                        .TableName = .TableName & (ind + 1)
                    End With
                    Me.DSClimaDespuesDeCarga.Tables.Add(dst)
                End If

                ' Obtiene la zona
                zona = Me.parametrosDeCalculoNL.GetZonasNL()(ind)

                ' Crea el Tab
                tpg = New TabPage()
                tpg.Text = zona.GetDenominacion()
                tpg.ToolTipText = zona.GetDenominacion()

                ' Añade el tab
                Me.TCControlZonas.TabPages.Add(tpg)

                ' Rellena la tabla
                Me.RellenarTabla(ind)

            Next ind

            ' Selecciona la primera pestaña
            Me.TCControlZonas.SelectedIndex = 0

            ' Actualiza la pestaña
            Me.ActualizarTabPage()

            Me.BAceptar.Enabled = True

        Else

            Me.CBCasosClimaFluenciaLenta.Enabled = False
            Me.BAceptar.Enabled = False

        End If

    End Sub

    Private Sub RellenarTabla(ByVal posZona As Integer)

        Dim dt As DataTable = Me.DSClimaDespuesDeCarga.Tables(posZona)

        dt.Rows.Clear()

        ' Inserta las filas correspondientes
        Dim condicionClima As CCondicionClimaNL

        For Each condicionClima In Me.condicionesClimaFluenciaCarga(posZona).GetClimasParaDespuesDeCarga()

            ' Determina el tipo de fila a insertar
            If (condicionClima Is Nothing) Then

                ' Fila a "" o []. 
                dt.Rows.Add("")

            Else

                ' Fila con valor
                dt.Rows.Add(condicionClima.GetDescripcion())

            End If

        Next condicionClima

        ' Almacena el clima para fluencia lenta

        If (Me.condicionesClimaFluenciaCarga(posZona).GetClimaParaFluenciaLenta() Is Nothing) Then
            ' Está vacío
            Me.climasParaFluenciaLenta(posZona) = ""
        Else
            ' No está vacío
            Me.climasParaFluenciaLenta(posZona) = Me.condicionesClimaFluenciaCarga(posZona).GetClimaParaFluenciaLenta().GetDescripcion()
        End If

    End Sub

    ''' <summary>
    ''' The binding is detached before the combo column's items are cleared and reloaded. While it
    ''' is detached, bound cells are not checked against a temporary empty item list. It is
    ''' re-attached to the current zone's table once the items are in place.
    ''' </summary>
    Private Sub RellenarComboBox()

        ' Desactiva el binding
        Me.BindingSourceClimaDespuesDeCarga.DataMember = Nothing
        ' Mono opens the combo editor again whenever the rows are reset, and fails on it when the
        ' items change: the edit is ended first.
        Me.DGVCondClimaDespuesCarga.EndEdit()

        Dim cbRennovar As DataGridViewComboBoxColumn = DirectCast(Me.DGVCondClimaDespuesCarga.Columns(0), DataGridViewComboBoxColumn)

        ' Vacía los combos 
        cbRennovar.Items.Clear()
        Me.CBCasosClimaFluenciaLenta.Items.Clear()

        ' Introduce la opción vacía
        cbRennovar.Items.Add("")
        Me.CBCasosClimaFluenciaLenta.Items.Add("")

        ' Llena los desplegables
        Dim climaNL As CCondicionClimaNL

        ' Each zone has its own list of climates, so posZonaActual must already point at the
        ' selected zone when this runs.
        For Each climaNL In Me.parametrosDeCalculoNL.GetCondicionesClimasNL().GetListadoClimas()(Me.posZonaActual)

            cbRennovar.Items.Add(climaNL.GetDescripcion())
            Me.CBCasosClimaFluenciaLenta.Items.Add(climaNL.GetDescripcion())

        Next climaNL

        ' Activa el binding
        Me.BindingSourceClimaDespuesDeCarga.DataMember = Me.DSClimaDespuesDeCarga.Tables(Me.posZonaActual).TableName

        ' Añade el texto del combo
        Me.CBCasosClimaFluenciaLenta.Text = Me.climasParaFluenciaLenta(Me.posZonaActual)

    End Sub



    ''' <summary>
    ''' Guarda los datos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        ' Fija los cambios de la tabla
        Me.DGVCondClimaDespuesCarga.EndEdit()

        Dim dt As DataTable

        ' Finaliza la edición
        For Each dt In Me.DSClimaDespuesDeCarga.Tables
            dt.AcceptChanges()
        Next dt
        Guardar()
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub


    Private Sub Guardar()

        ' Fija los cambios de la tabla
        Me.DGVCondClimaDespuesCarga.EndEdit()

        ' Inserta las filas correspondientes
        Dim condicionesClima As CCondicionClimaNL()


        'Declaracion para agilizar el codigo.
        Dim dt As DataTable = Nothing


        Dim ind2 As Integer
        For ind1 As Integer = 0 To Me.condicionesClimaFluenciaCarga.Count - 1

            'Asignacion del valor para el clima de fluencia lenta 
            Me.condicionesClimaFluenciaCarga(ind1).setClimaParaFluenciaLenta(Me.parametrosDeCalculoNL.GetCondicionesClimasNL().GetClima(ind1, Me.climasParaFluenciaLenta(ind1)))

            'Evita invocagr al metodo mas de lo necesario
            dt = Me.DSClimaDespuesDeCarga.Tables(ind1)

            condicionesClima = Me.condicionesClimaFluenciaCarga(ind1).GetClimasParaDespuesDeCarga()

            ' Selecciona la tabla de datos

            For ind2 = 0 To dt.Rows.Count - 1

                ' This mirrors RellenarTabla, where a Nothing entry was written as an empty row.
                ' The round trip therefore maps "" back to Nothing. Row ind2 corresponds to array
                ' slot ind2 because the rows were created from that array and the user cannot add
                ' or delete rows.
                If IsDBNull(dt.Rows(ind2).Item(0)) OrElse String.IsNullOrEmpty(dt.Rows(ind2).Item(0).ToString()) Then
                    condicionesClima(ind2) = Nothing
                Else
                    condicionesClima(ind2) = Me.parametrosDeCalculoNL.GetCondicionesClimasNL().GetClima(ind1, dt.Rows(ind2).Item(0).ToString())
                End If

            Next ind2

        Next ind1

    End Sub

    Private Sub CerrandoFormulario(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This runs for both Accept and Cancel, so the per-zone tables are rebuilt on every
        ' ShowDialog.
        FormFade(CType(Me, Form), "out")
        ' Mono keeps the grid's current cell across the rows dropped below and fails on it when
        ' the form is shown again.
        Me.DGVCondClimaDespuesCarga.CurrentCell = Nothing
        EliminarDataSetInnecesarios()

    End Sub

    ''' <summary>
    ''' An empty handler stops the grid from showing its default error dialog when a cell value has
    ''' no matching combo item.
    ''' </summary>
    Private Sub DGVTraccion_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVCondClimaDespuesCarga.DataError

    End Sub

    ''' <summary>
    ''' Cloned zone tables are dropped here so the next call to Cargar starts with only the designer
    ''' table. Otherwise cloning again would add a second "Table2" and the DataSet would reject the
    ''' duplicate name. Table 0 keeps its schema but loses its rows.
    ''' </summary>
    Private Sub EliminarDataSetInnecesarios()

        Dim dt As DataTable = Me.DSClimaDespuesDeCarga.Tables(0)
        Me.DSClimaDespuesDeCarga.Tables.Clear()
        dt.Rows.Clear()
        Me.DSClimaDespuesDeCarga.Tables.Add(dt)
        Me.climasParaFluenciaLenta = Nothing

    End Sub

    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub

        Me.ActualizarTabPage()

    End Sub

    Private Sub ActualizarTabPage()

        ' Fija los cambios de la tabla
        Me.DGVCondClimaDespuesCarga.EndEdit()

        ' Actualiza la posición actual
        Me.posZonaActual = Me.TCControlZonas.SelectedIndex

        ' Añade los controles a la página
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.DGVCondClimaDespuesCarga)
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.LCasosClimaFluenciaLenta)
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.CBCasosClimaFluenciaLenta)

        ' Actualiza los combos
        Me.RellenarComboBox()

    End Sub

    ' Mono raises no TextChanged when a DropDownList combo's selection changes, hence SelectedIndexChanged too.
    Private Sub CBCasosClimaFluenciaLenta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCasosClimaFluenciaLenta.TextChanged, CBCasosClimaFluenciaLenta.SelectedIndexChanged

        Me.climasParaFluenciaLenta(Me.posZonaActual) = Me.CBCasosClimaFluenciaLenta.Text

    End Sub

    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVCondClimaDespuesCarga.CurrentCellDirtyStateChanged

        If (Me.DGVCondClimaDespuesCarga.IsCurrentCellDirty) Then
            ' Committing on every change pushes a combo pick into the DataTable right away,
            ' instead of only when the cell loses focus.
            Me.DGVCondClimaDespuesCarga.CommitEdit(CType(0, DataGridViewDataErrorContexts)) 'Fuerza el final del estado de edicion para mantener la integridad de los datos
        End If

    End Sub

    Private Sub TCControlZonas_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TCControlZonas.Deselected

        Me.DSClimaDespuesDeCarga.Tables(e.TabPageIndex).AcceptChanges()

    End Sub

End Class
