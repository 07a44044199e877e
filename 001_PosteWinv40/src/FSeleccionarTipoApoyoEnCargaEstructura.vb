' Shows every support type from the calculation parameters as a checklist and pre-checks the ones
' whose names appear in the caller's array. A "select all" box is kept in step with the list.
' ShowDialog must be used so the parameters are stored before the list is filled. Event handlers
' are attached only after filling, so the initial checks raise no events, and they are detached
' again on closing. After the dialog, the caller reads the checked names as one delimited string.
Option Compare Text
''' <summary>
''' Permite seleccionar el tipo de apoyo.
''' </summary>
Public Class FSeleccionarTipoApoyoEnCargaEstructura

#Region "Atributos"
    Private esPrimeraVez As Boolean = True
    Private parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL
#End Region
#Region "Propiedades"
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Constructor de la clase.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()

        Me.SetStyle(Windows.Forms.ControlStyles.AllPaintingInWmPaint Or Windows.Forms.ControlStyles.DoubleBuffer, True)

        Me.SetStyle(Windows.Forms.ControlStyles.UserPaint, True)
    End Sub
#End Region
#Region "Cargar"
    ''' <summary>
    ''' Stores the parameters first because Cargar reads them, then fills the list, then wires the
    ''' events.
    ''' </summary>
    Public Shadows Function ShowDialog(ByRef parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL, ByRef nombresTiposApoyosSeleccionados As String()) As System.Windows.Forms.DialogResult
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL

        Cargar(nombresTiposApoyosSeleccionados)
        CrearEventos()

        Return MyBase.ShowDialog()
    End Function
    Private Sub Cargar(ByRef nombresTiposApoyosSeleccionados As String())
        Me.CLBTiposApoyo.Items.Clear()

        Dim encontrado As Boolean
        Dim todosSeleccionados As Boolean = True
        For Each tipoApoyoNL As MClases_Genericas_NL.CTipoFuncionApoyoNL In parametrosDeCalculoNL.GetTiposYFuncionesApoyosNL()
            ' The name comparison is case-insensitive because of Option Compare Text at the top of
            ' the file.
            encontrado = Array.Exists(nombresTiposApoyosSeleccionados, Function(s As String) s = tipoApoyoNL.GetDenominacion().ToString())

            Me.CLBTiposApoyo.Items.Add(tipoApoyoNL.GetDenominacion(), encontrado)
            ' Stays True only if every type was found, so an empty list also leaves the "select
            ' all" box checked.
            todosSeleccionados = todosSeleccionados And encontrado
        Next
        ' Set while the handlers are still detached, so it does not trigger the check-all loop.
        CBSeleccionarTodos.Checked = todosSeleccionados
    End Sub
    Private Sub CrearEventos()
        AddHandler Me.CBSeleccionarTodos.CheckedChanged, AddressOf Me.CBSeleccionarTodos_CheckedChanged
        AddHandler Me.CLBTiposApoyo.ItemCheck, AddressOf Me.CLBTiposApoyo_ItemCheck
    End Sub
    Private Sub EliminarEventos()
        RemoveHandler Me.CBSeleccionarTodos.CheckedChanged, AddressOf Me.CBSeleccionarTodos_CheckedChanged
        RemoveHandler Me.CLBTiposApoyo.ItemCheck, AddressOf Me.CLBTiposApoyo_ItemCheck
    End Sub
    Private Sub FSeleccionarTipoApoyoEnCargaEstructura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The scaling runs only on the first load, so showing the same instance again does not
        ' scale it twice.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)

            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub
    Private Sub FSeleccionarTipoApoyoEnCargarEstructura_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        EliminarEventos()

        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
#End Region
#Region "Getters"
    Friend Function GetStringSplitTiposTorresSeleccionados(ByVal delimitador As String) As String
        Dim tiposTorresSeleccionados As String = ""
        For Each tipoTorreSeleccionado As String In Me.CLBTiposApoyo.CheckedItems
            tiposTorresSeleccionados += tipoTorreSeleccionado & delimitador
        Next

        ' Removes the trailing delimiter. For example, checked "A" and "B" with ";" give "A;B;",
        ' which becomes "A;B". With nothing checked, the result is "".
        If tiposTorresSeleccionados.Contains(delimitador) Then
            tiposTorresSeleccionados = tiposTorresSeleccionados.Substring(0, tiposTorresSeleccionados.LastIndexOf(delimitador))
        End If

        Return tiposTorresSeleccionados
    End Function
#End Region
#Region "Eventos de la CLBTiposApoyo"
    ''' <summary>
    ''' Sirve para seleccionar todos los item del CLBTiposApoyo
    ''' </summary>
    Private Sub CBSeleccionarTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unchecking the box leaves the items as they are; only checking it changes them.
        If Me.CBSeleccionarTodos.Checked Then
            For i As Integer = 0 To Me.CLBTiposApoyo.Items.Count - 1 Step 1
                Me.CLBTiposApoyo.SetItemChecked(i, True)
            Next
        End If
    End Sub
    Private Sub CLBTiposApoyo_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' ItemCheck fires before the item's state changes, so CheckedItems does not yet count this
        ' item. With 5 items and 4 checked, checking the fifth gives 4 + 1 = 5, which checks
        ' "select all".
        If e.NewValue Then
            Me.CBSeleccionarTodos.Checked = (Me.CLBTiposApoyo.CheckedItems.Count + 1 = Me.CLBTiposApoyo.Items.Count)
        Else
            ' Unchecking any item clears "select all" without touching the other items.
            Me.CBSeleccionarTodos.Checked = False
        End If
    End Sub
#End Region
End Class
