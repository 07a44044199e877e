' Dialog that asks for a new layer name and shapefile geometry type, filling the type list once at
' construction from MConfiguracion.TIPOS_SHAPEFILES_A_CREAR_SIG. Each load clears the name,
' selects the first type and disables Accept until a name is typed, while keystrokes invalid in
' file names are rejected. Accept trims the name and closes with OK only if FSIG.ExisteCapa finds
' no layer by that name. Callers then read the choices through GetNombre and GetTipo.
Public Partial Class FCrearShapeFileSIG

    Private esPrimeraVez As Boolean = True
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)


        Call CargarEstructuras()
    End Sub

    Private Sub CargarEstructuras()
        Me.CBTipoShapeFile.Items.Clear()

        For Each elemento In MConfiguracion.TIPOS_SHAPEFILES_A_CREAR_SIG
            Me.CBTipoShapeFile.Items.Add(elemento)
        Next
    End Sub


    Public Overloads Function ShowDialog() As DialogResult
        Me.TBNombre.Select()
        Return MyBase.ShowDialog()
    End Function

    Private Sub FCrearShapeFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling runs only on the first load, so showing the same instance again does not scale
        ' it twice.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")


        Me.TBNombre.Text = ""
        ' Throws if the configured type list is empty.
        Me.CBTipoShapeFile.SelectedIndex = 0

        Me.BAceptar.Enabled = False
    End Sub


    Private Sub FSIG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Friend Function GetNombre() As String
        Return Me.TBNombre.Text
    End Function
    Friend Function GetTipo() As MapWinGIS.ShpfileType
        Dim indice As Integer = CBTipoShapeFile.SelectedIndex

        ' Index 0 gives polyline; any other index, such as 1 or -1 when nothing is selected, gives
        ' polygon.
        Select Case indice
            Case 0

                Return MapWinGIS.ShpfileType.SHP_POLYLINE
            Case Else

                Return MapWinGIS.ShpfileType.SHP_POLYGON
        End Select
    End Function

    Private Sub TBRuta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBNombre.TextChanged
        If String.IsNullOrEmpty(Me.TBNombre.Text) Then
            Me.BAceptar.Enabled = False
        Else
            Me.BAceptar.Enabled = True
        End If
    End Sub

    Private Sub TBNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBNombre.KeyPress
        ' Backspace (Chr(8)) is a control character in the invalid file-name set, so it is let
        ' through first to keep deletion working.
        If e.KeyChar = Chr(8) Then Exit Sub
        If System.IO.Path.GetInvalidFileNameChars().Contains(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Me.TBNombre.Text = Trim(Me.TBNombre.Text)
        ' A name of only spaces becomes empty here and leaves the dialog open.
        If String.IsNullOrEmpty(Me.TBNombre.Text) Then Exit Sub

        If FSIG.ExisteCapa(Me.TBNombre.Text) Then
            MsgBox(String.Format("Ya existe una capa con dicha denominación ({0})", Me.TBNombre.Text), MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        ' Setting DialogResult closes the modal dialog.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
