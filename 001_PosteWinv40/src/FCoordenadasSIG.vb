Option Compare Text
Public Class FCoordenadasSIG

    Sub New()

        ' Llamada necesario para el diseñador.
        InitializeComponent()

        ' Agregue el código de inicialización después de la llamada InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.DoubleBuffer, True)

        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ' ________________________________________________________
    '
    '         Actualiza los campos x,y con las 
    '              coordenadas del cursor 
    ' ________________________________________________________
    Friend Sub ActualizarCampos(ByVal xProj As Double, ByVal yProj As Double)
        ' The implicit Double-to-String conversion uses the current culture, so the decimal
        ' separator follows the regional settings.
        TBx.Text = xProj
        TBy.Text = yProj
    End Sub

    Private Sub BInsertarNodo_Click(sender As Object, e As EventArgs) Handles BInsertarNodo.Click
        ' Both fields are checked before inserting, so one invalid value leaves the map unchanged.
        If IsNumeric(TBx.Text) = False OrElse IsNumeric(TBy.Text) = False Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", vbCritical, "Valor inválido")
            Exit Sub
        End If

        FSIG.InsertarCoordenadaUTMManual(TBx.Text, TBy.Text) ' En esta funcion se crea el nodo en el mapa SIG
    End Sub
End Class
