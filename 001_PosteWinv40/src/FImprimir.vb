Public Class FImprimir
    ''' <summary>
    ''' Indica si es la primera vez que se muestra el formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Cargar runs before every modal show, so both lists are rebuilt from the MDI children open at
    ''' that moment. Other ShowDialog overloads skip this reload.
    ''' </summary>
    Public Overloads Function ShowDialog() As DialogResult
        Me.Cargar()
        Return MyBase.ShowDialog()
    End Function

#Region "MÉTODOS PRIVADOS"

    Private Sub ComprobarBotones()
        'Comrpueba el estado de todos los botones
        If LBInformesDisponibles.Items.Count = 0 Then
            Me.BInsertarInforme.Enabled = False
            Me.BInsertarTodosInformes.Enabled = False
        Else
            Me.BInsertarInforme.Enabled = True
            Me.BInsertarTodosInformes.Enabled = True
        End If
        '
        If LBInformesAImprimir.Items.Count = 0 Then
            Me.BQuitarInforme.Enabled = False
            Me.BQuitarTodosInformes.Enabled = False
            ' Printing is enabled only while the to-print list has entries.
            Me.BImprimir.Enabled = False
        Else
            Me.BQuitarInforme.Enabled = True
            Me.BQuitarTodosInformes.Enabled = True
            Me.BImprimir.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cargar 
    ''' </summary>
    ''' <remarks>
    ''' Carga el Listbox con todos los informes y muestra el marco donde aparecen
    ''' </remarks>
    Private Sub Cargar()
        Me.LBInformesDisponibles.Items.Clear()
        Me.LBInformesAImprimir.Items.Clear()
        Dim item As Object
        For Each item In FControladorMDI.MdiChildren
            Select Case item.GetType
                ' Only these report types are offered. Titles are trimmed so they compare equal
                ' with the trimmed child titles at print time.
                Case GetType(FVisorInformePortada), GetType(FVisorInformeCondicionesDeCalculo), GetType(FVisorInformeEsfuerzos), GetType(FVisorInformeFlechasYTensiones), GetType(FVisorInformeApoyos), GetType(FVisorInformeApoyosSeleccionados), GetType(FVisorInformeApoyosEspeciales), GetType(FVisorInformeCondCalculo_NL), GetType(FVisorInformeEsfuerzos_NL), GetType(FVisorInformeTendidos_NL), GetType(FVisorInformeTablaLN_NL), GetType(FVisorInformeDistancias_NL), GetType(FVisorInformeApoyosSeleccionados_NL)
                    Me.LBInformesDisponibles.Items.Add(Trim(item.Text))
            End Select
        Next
        ' Selecting the first entry lets the single-insert button work without a click.
        If Me.LBInformesDisponibles.Items.Count > 0 Then Me.LBInformesDisponibles.SelectedIndex = 0
        Me.ComprobarBotones()
    End Sub

    Private Function seleccionarImpresora() As System.Drawing.Printing.PrinterSettings
        'Muestra el cuadro de diálogo Windows, para seleccionar la configuración de página
        ' y la impresora

        Dim printDialog1 As New PrintDialog()
        With printDialog1
            ' Page ranges, selection and file output are disabled, so each report always prints
            ' whole to a printer.
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = False
            .PrintToFile = False
            .ShowHelp = True
            .ShowNetwork = True
        End With

        ' Cancelling returns Nothing, and the caller then prints nothing and keeps the dialog
        ' open.
        If printDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return printDialog1.PrinterSettings()
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Imprime los informes no lineales seleccionados por el usuario
    ''' </summary>
    ''' <remarks>Modificado 27.02.18. Imprimir todo</remarks>
    Private Sub ImprimirInformesNL()
        'Imprime los informes no lineales. Hay que hacer un procedimiento distinto
        '  porque para imprimir los informes NL se usan los objetos nsIPrintSettings. Hay que proceder
        '  de la siguiente manera: Crear una variable nsIPrintSettings y llamar a Imprimir por primera vez,
        '  para obtener el cuadro de diálogo Windows para seleccionar impresora y demás configuraciones
        '  de impresión, adicionales. En las llamadas posteriores a Imprimir, usar la variable nsIPrint-
        '  Settings.

        If Me.Cursor <> Cursors.WaitCursor Then
            Me.Cursor = Cursors.WaitCursor

            Dim ST As Gecko.nsIPrintSettings = Nothing
            'VOY A OBTENER LA VENTANA (informe) CORRESPONDIENTE
            'AL TEXTO SELECCIONADO Y LE PIDO QUE SE IMPRIMA. LA PRIMERA LLAMADA A IMPRIMIR, SE
            'PRESENTA EL CUADRO DE DIÁLOGO PARA ELEGIR IMPRESORA Y DEMÁS CONFIGURACIONES DE IMPRESIÓN.
            'Se selecciona todos los formularios
            For Each item As String In LBInformesAImprimir.Items
                For Each FormularioHijo As Object In FControladorMDI.MdiChildren
                    ' Matching is by trimmed title only, so every MDI child whose title equals the
                    ' entry is printed.
                    If String.Compare(Trim(FormularioHijo.Text), Trim(item)) = 0 Then
                        ' The settings returned by one report are passed to the next, so only the
                        ' first call starts with Nothing. Imprimir is late-bound on Object, so a
                        ' matched child without it fails at run time.
                        ST = FormularioHijo.Imprimir(ST)
                        If ST Is Nothing Then
                            ' The cursor must be restored before leaving, or the guard above would
                            ' block every later print. A Nothing result stops the whole run and
                            ' leaves the dialog open.
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next FormularioHijo

            Next item

            Me.Cursor = Cursors.Default
            ' Setting DialogResult closes the modal dialog, and this happens only after every
            ' report has printed.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region "MANEJADORES DE EVENTOS"

    Private Sub FElegirApoyos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Primero colocasmos el formulario en la ubicación y tamaño definidos por el usuario
        If esPrimeraVez Then
            Call EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        'Hacemos que el formulario aparezca suavemente
        Call FormFade(Me, "in")

        Me.BImprimir.Select()

    End Sub

    Private Sub BImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BImprimir.Click
        'Se presenta el cuadro de diálogo Windows para elegir impresora y demás confi-
        ' guraciones de impresión. Para los nuevos informes no lineales se definió un procedimiento
        ' distinto. 

        If MConfiguracionEjecutable.General.EsModoNL() Then
            ImprimirInformesNL()
        Else
            Dim ST As System.Drawing.Printing.PrinterSettings = seleccionarImpresora()

            If Not ST Is Nothing Then
                'Se selecciona todos los formularios
                Me.Cursor = Cursors.WaitCursor
                For Each item As String In LBInformesAImprimir.Items
                    For Each FormularioHijo As Object In FControladorMDI.MdiChildren
                        If String.Compare(Trim(FormularioHijo.Text), Trim(item)) = 0 Then
                            ' The same PrinterSettings go to every report, and the return value is
                            ' ignored here.
                            FormularioHijo.Imprimir(ST)
                        End If
                    Next FormularioHijo

                Next item
                Me.Cursor = Cursors.Default
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If


    End Sub

    Private Sub BInsertarInforme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarInforme.Click
        Dim indice As Integer
        If Not Me.LBInformesDisponibles.SelectedIndex = -1 Then
            indice = Me.LBInformesDisponibles.SelectedIndex
            Me.LBInformesAImprimir.Items.Add(LBInformesDisponibles.Text)
            Me.LBInformesDisponibles.Items.RemoveAt(indice)
            If Me.LBInformesDisponibles.Items.Count = 0 Then
                Me.BInsertarInforme.Enabled = False
                Me.BInsertarTodosInformes.Enabled = False
            Else
                ' The selection stays at the same position, or moves to the new last item.
                ' Removing index 2 of 3 selects index 1.
                If indice > (Me.LBInformesDisponibles.Items.Count - 1) Then
                    Me.LBInformesDisponibles.SelectedIndex = (Me.LBInformesDisponibles.Items.Count - 1)
                Else
                    Me.LBInformesDisponibles.SelectedIndex = indice
                End If
            End If
        End If
        Me.ComprobarBotones()

    End Sub

    Private Sub BQuitarInforme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarInforme.Click
        Dim indice As Integer
        If Not Me.LBInformesAImprimir.SelectedIndex = -1 Then
            indice = Me.LBInformesAImprimir.SelectedIndex
            Me.LBInformesDisponibles.Items.Add(Me.LBInformesAImprimir.Text)
            Me.LBInformesAImprimir.Items.RemoveAt(indice)
            If Me.LBInformesAImprimir.Items.Count = 0 Then
                Me.BQuitarInforme.Enabled = False
                Me.BQuitarTodosInformes.Enabled = False
            Else
                If indice > (Me.LBInformesAImprimir.Items.Count - 1) Then
                    Me.LBInformesAImprimir.SelectedIndex = (Me.LBInformesAImprimir.Items.Count - 1)
                Else
                    Me.LBInformesAImprimir.SelectedIndex = indice
                End If
            End If
            Me.ComprobarBotones()
        End If

    End Sub

    Private Sub BInsertarTodosInformes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarTodosInformes.Click
        ' The bound is fixed when the loop starts and the head item is always taken. With 4 items
        ' there are 4 passes and the order is kept.
        For i As Integer = 0 To Me.LBInformesDisponibles.Items.Count - 1
            Me.LBInformesAImprimir.Items.Add(Me.LBInformesDisponibles.Items(0).ToString)
            Me.LBInformesDisponibles.Items.RemoveAt(0)
        Next
        Me.ComprobarBotones()
    End Sub

    Private Sub BQuitarTodosInformes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarTodosInformes.Click
        ' The head is always taken because the list shrinks on each pass, which keeps the original
        ' order.
        For i As Integer = 0 To Me.LBInformesAImprimir.Items.Count - 1
            Me.LBInformesDisponibles.Items.Add(Me.LBInformesAImprimir.Items(0).ToString)
            Me.LBInformesAImprimir.Items.RemoveAt(0)
        Next
        Me.ComprobarBotones()
    End Sub

    Private Sub FImprimir_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call FormFade(Me, "out")
    End Sub

#End Region
   
End Class
