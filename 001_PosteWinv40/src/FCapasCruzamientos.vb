Option Compare Text

Public Class FCapasCruzamientos

    ' -------------------------------------------------
    ' ATRIBUTOS PRIVADOS ------------------------------
    ' -------------------------------------------------
    Private listaEquivalencia As New Hashtable
    ''' <summary>
    ''' Ensures the form is scaled only once per instance, even if Load runs again when the dialog
    ''' is reused.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    ' -------------------------------------------------
    ' CONSTRUCTOR -------------------------------------
    ' -------------------------------------------------
    Public Sub New()
        MyBase.New()

        ' -- Inicializa los componentes de la ventana
        Me.InitializeComponent()

        ' Painting is handled in WM_PAINT into an off-screen buffer to reduce flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ' -------------------------------------------------
    ' EVENTOS PROPIOS DE LA VENTANA -------------------
    ' -------------------------------------------------
    Public Shadows Sub Show(ByRef listadoCapas As Hashtable, ByVal capaTrazadoPlanta As String)
        ' Vacía las listas desplegables
        VaciaListasDesplegables()

        ' Activa el ordenamiento de las listas para las inserciones
        EstableceOrdenacionEnListasDesplegables(True)

        ' Inserta las capas del mapa en las listas desplegables excepto la capa de 
        ' trazado en planta
        Dim clave As String
        For Each clave In listadoCapas.Keys
            ' Option Compare Text makes this comparison case-insensitive, so a layer differing
            ' from the plan-route layer only by case is also left out.
            If clave <> capaTrazadoPlanta Then InsertaItemEnCombo(clave)
        Next

        ' Desactiva el ordenamiento de las listas
        EstableceOrdenacionEnListasDesplegables(False)

        ' Inserta el item "Ninguna" en las listas
        InsertaItemEnCombo("Ninguna", 0)

        ' Activa el item por defecto en las listas "Ninguna"
        SeleccionaCapaDefault("Ninguna")

        ' Vacía la tabla donde se guardaran las equivalencias de las capas
        listaEquivalencia.Clear()

        ' Muestra la ventana 
        Me.ShowDialog()
    End Sub

    Private Sub VaciaListasDesplegables()
        Me.CBLineasElectricas.Items.Clear()
        Me.CBLineasTeleco.Items.Clear()
        Me.CBCarreteras.Items.Clear()
        Me.CBCanadas.Items.Clear()
        Me.CBFerrosNOElect.Items.Clear()
        Me.CBFerrosElect.Items.Clear()
        Me.CBTelefericos.Items.Clear()
        Me.CBEdificios.Items.Clear()
        Me.CBRios.Items.Clear()
    End Sub

    Private Sub EstableceOrdenacionEnListasDesplegables(ByVal aOrdenaroNO As Boolean)
        Me.CBLineasElectricas.Sorted = aOrdenaroNO
        Me.CBLineasTeleco.Sorted = aOrdenaroNO
        Me.CBCarreteras.Sorted = aOrdenaroNO
        Me.CBCanadas.Sorted = aOrdenaroNO
        Me.CBFerrosNOElect.Sorted = aOrdenaroNO
        Me.CBFerrosElect.Sorted = aOrdenaroNO
        Me.CBTelefericos.Sorted = aOrdenaroNO
        Me.CBEdificios.Sorted = aOrdenaroNO
        Me.CBRios.Sorted = aOrdenaroNO
    End Sub

    Private Sub InsertaItemEnCombo(ByVal nombreItem As String, Optional ByVal pos As Integer = -1)
        ' All nine lists hold the same items in the same order, so a position taken from this one
        ' is valid in every list. The exclusion check relies on this because it compares
        ' SelectedIndex across lists.
        If pos = -1 Then pos = Me.CBCarreteras.Items.Count

        ' Inserta los nombres de los valores desplegables
        Me.CBLineasElectricas.Items.Insert(pos, nombreItem)
        Me.CBLineasTeleco.Items.Insert(pos, nombreItem)
        Me.CBCarreteras.Items.Insert(pos, nombreItem)
        Me.CBCanadas.Items.Insert(pos, nombreItem)
        Me.CBFerrosNOElect.Items.Insert(pos, nombreItem)
        Me.CBFerrosElect.Items.Insert(pos, nombreItem)
        Me.CBTelefericos.Items.Insert(pos, nombreItem)
        Me.CBEdificios.Items.Insert(pos, nombreItem)
        Me.CBRios.Items.Insert(pos, nombreItem)
    End Sub

    Private Sub SeleccionaCapaDefault(ByVal capaSeleccionada As String)
        ' Activa el item por defecto en las listas
        Me.CBLineasElectricas.Text = capaSeleccionada
        Me.CBLineasTeleco.Text = capaSeleccionada
        Me.CBCarreteras.Text = capaSeleccionada
        Me.CBCanadas.Text = capaSeleccionada
        Me.CBFerrosNOElect.Text = capaSeleccionada
        Me.CBFerrosElect.Text = capaSeleccionada
        Me.CBTelefericos.Text = capaSeleccionada
        Me.CBEdificios.Text = capaSeleccionada
        Me.CBRios.Text = capaSeleccionada
    End Sub

    Private Sub ActivaEventosListaDesplegables()
        AddHandler Me.CBLineasElectricas.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBLineasTeleco.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBCarreteras.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBCanadas.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBFerrosNOElect.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBFerrosElect.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBTelefericos.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBEdificios.TextChanged, AddressOf TextoCambiadoEnCombo
        AddHandler Me.CBRios.TextChanged, AddressOf TextoCambiadoEnCombo
    End Sub

    Private Sub DesActivaEventosListaDesplegables()
        RemoveHandler Me.CBLineasElectricas.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBLineasTeleco.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBCanadas.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBCarreteras.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBFerrosNOElect.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBFerrosElect.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBTelefericos.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBEdificios.TextChanged, AddressOf TextoCambiadoEnCombo
        RemoveHandler Me.CBRios.TextChanged, AddressOf TextoCambiadoEnCombo
    End Sub

    ''' <summary>
    ''' Keeps each layer assigned to at most one category. Any other list already showing the same
    ''' index is reset to "Ninguna". Choosing "Ninguna" never resets other lists, since every list
    ''' may share it.
    ''' </summary>
    Private Sub ComprobarExclusionListasDesplegables(ByRef listaDesplegable As System.Windows.Forms.ComboBox)
        ' Variables auxiliares
        Dim auxPos As Integer

        ' Si la lista desplegable tiene un valor distinto de ninguna
        If listaDesplegable.Text <> "Ninguna" Then

            ' Almacena la posición de la capa activada
            auxPos = listaDesplegable.SelectedIndex

            ' Desactivación del manejador de textos cambiados en las listas
            Me.DesActivaEventosListaDesplegables()

            ' Si la capa activada se encuentra activada 
            ' en alguna otra lista la desactiva  
            If Not listaDesplegable.Equals(Me.CBLineasElectricas) And Me.CBLineasElectricas.SelectedIndex = auxPos Then Me.CBLineasElectricas.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBLineasTeleco) And Me.CBLineasTeleco.SelectedIndex = auxPos Then Me.CBLineasTeleco.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBCarreteras) And Me.CBCarreteras.SelectedIndex = auxPos Then Me.CBCarreteras.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBCanadas) And Me.CBCanadas.SelectedIndex = auxPos Then Me.CBCanadas.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBFerrosNOElect) And Me.CBFerrosNOElect.SelectedIndex = auxPos Then Me.CBFerrosNOElect.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBFerrosElect) And Me.CBFerrosElect.SelectedIndex = auxPos Then Me.CBFerrosElect.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBTelefericos) And Me.CBTelefericos.SelectedIndex = auxPos Then Me.CBTelefericos.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBEdificios) And Me.CBEdificios.SelectedIndex = auxPos Then Me.CBEdificios.Text = "Ninguna"
            If Not listaDesplegable.Equals(Me.CBRios) And Me.CBRios.SelectedIndex = auxPos Then Me.CBRios.Text = "Ninguna"

            ' Reactivación del manejador de textos cambiados en las listas
            Me.ActivaEventosListaDesplegables()
        End If
    End Sub

    ''' <summary>
    ''' This Handles clause provides the only subscription. The paired Remove/AddHandler calls take
    ''' it away and restore it, keeping exactly one subscription per list.
    ''' </summary>
    Private Sub TextoCambiadoEnCombo(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBLineasTeleco.TextChanged, CBFerrosElect.TextChanged, CBEdificios.TextChanged, CBCanadas.TextChanged, CBTelefericos.TextChanged, CBLineasElectricas.TextChanged, CBFerrosNOElect.TextChanged, CBRios.TextChanged, CBCarreteras.TextChanged
        ' Comprueba que no se duplican capas en las listas
        ComprobarExclusionListasDesplegables(sender)
    End Sub

    ' -------------------------------------------------
    ' PROPIEDADES PÚBLICAS ----------------------------
    ' -------------------------------------------------
    Public Function ObtenerEquivalenciasCapas() As Hashtable
        ' Pasa los valores de las listas desplegables a la tabla donde se
        ' guardarán las equivalencias. Cada item tiene que ser representativo
        ' de su contantes en MConfiguracion. Por ejemplo, Listas desplegables 
        ' de líneas eléctricas debe insertar su valor en la posición 0 y así sucesivamente
        If Me.CBLineasElectricas.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(0), Me.CBLineasElectricas.Text)
        If Me.CBLineasTeleco.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(1), Me.CBLineasTeleco.Text)
        If Me.CBCarreteras.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(2), Me.CBCarreteras.Text)
        If Me.CBCanadas.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(3), Me.CBCanadas.Text)
        If Me.CBFerrosNOElect.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(4), Me.CBFerrosNOElect.Text)
        If Me.CBFerrosElect.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(5), Me.CBFerrosElect.Text)
        If Me.CBTelefericos.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(6), Me.CBTelefericos.Text)
        If Me.CBEdificios.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(7), Me.CBEdificios.Text)
        If Me.CBRios.Text <> "Ninguna" Then listaEquivalencia.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(8), Me.CBRios.Text)

        Return listaEquivalencia
    End Function

    Private Sub FCapasCruzamientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Selecciona el botón continuar por defecto
        Me.BContinuar.Select()

        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' The fade-in runs after scaling, so the form appears at its final size.
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FCapasCruzamientos_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

End Class
