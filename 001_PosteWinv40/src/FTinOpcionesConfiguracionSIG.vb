' Collects the options for generating a triangulated surface and passes them to the 3D viewer in a
' single options object, projinfo. The caller's grids and trace points are stored in projinfo
' before the dialog opens. Load then resets every numeric option to its default. Each trackbar
' copies its value into its textbox and into projinfo. The Generate button hands the finished
' object to F3DVisorSIG.
Option Compare Text
Imports MapWinGIS

Partial Public Class FTinOpcionesConfiguracionSIG


    Sub New()
        MyBase.New()
        ' This call is required by Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        'Reduce el parpadeo
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    Private projinfo As MClases_Genericas.TinOpcionesConfiguracion
    ''' <summary>
    ''' Load can run again when the same instance is shown a second time, so this flag makes the
    ''' form scale only once per instance.
    ''' </summary>
    Private esPrimeraVez As Boolean = True


    ''' <summary>
    ''' Muestra el formulario
    ''' </summary>
    ''' <returns>Pues eso</returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowDialog(ByRef grid As Grid(), ByRef puntosTrazado As Array) As DialogResult
        ' These are stored before the base ShowDialog raises Load. Resetear only resets the
        ' numeric options, so the grids and points passed by the caller are kept.
        projinfo.grids = grid
        projinfo.puntosTrazado = puntosTrazado
        ' Assigning to the function name sets the return value. The call blocks until the form
        ' closes.
        ShowDialog = MyBase.ShowDialog()

    End Function

    Private Sub FTinOpcionesConfiguracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
        ' Every showing starts from the defaults, which discards options chosen in an earlier
        ' showing.
        Resetear()
    End Sub

    Private Sub FTinOpcionesConfiguracion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Resetea todos los campos del form y el obketo projinfo
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Resetear()
        Try
            If False Then
                RBAngulo.Checked = True
            Else
                ' Checking this button raises RBRadioInscrito_CheckedChanged. That handler enables
                ' the radius controls, disables the angle bar and sets modoAngulo.
                RBRadioInscrito.Checked = True
            End If
            'Modo angulos
            projinfo.modoAngulo = False
            TBarAngulo.Value = 15
            TBarAngulo.Maximum = 60
            ' The reset label reads "Ángulo    15", while the scroll handler writes the longer
            ' form, such as "Ángulo:    20 grados".
            RBAngulo.Text = "Ángulo    " & TBarAngulo.Value
            projinfo.angulo = 15
            'Modo radio
            TBarRadioInscrito.Value = 10
            TBoxRadioInscrito.Text = 10
            projinfo.radioInscrito = 10
            'Malla inicial rejilla
            TBarMallaInicialRejilla.Value = 5
            TBoxMallaInicialRejilla.Text = 5
            projinfo.mallaRejiillaInicial = 5
            'Desviación
            TBoxDesviacion.Text = 1
            TBarDesviacion.Value = 1
            projinfo.desviacion = 1
            'Triángulos máximos
            TBoxMaxTriangulos.Text = Integer.MaxValue
            ' The textbox shows 2147483647, which is the largest Integer value.
            projinfo.numTriangulos = Integer.MaxValue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Al chequear el RB de angulos, habilita el angulos y deshabilito el radio inscrito
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RBAngulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBAngulo.CheckedChanged
        TBarAngulo.Enabled = True
        TBarRadioInscrito.Enabled = False
        TBoxRadioInscrito.Enabled = False
        projinfo.modoAngulo = True
    End Sub

    ''' <summary>
    ''' Al chequear el radio inscrito, habilito TB y TBxt radio inscrito; y deshabilito angulo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RBRadioInscrito_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBRadioInscrito.CheckedChanged
        TBarRadioInscrito.Enabled = True
        TBoxRadioInscrito.Enabled = True
        TBarAngulo.Enabled = False
        projinfo.modoAngulo = False
    End Sub

    Private Sub TBarAngulo_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarAngulo.Scroll
        RBAngulo.Text = "Ángulo:    " & TBarAngulo.Value & " grados"
        ' Only the Scroll event updates projinfo, so the value changes only when the user moves
        ' the bar.
        projinfo.angulo = TBarAngulo.Value
    End Sub

    Private Sub TBarDesviacion_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarDesviacion.Scroll
        ' The Integer value is converted implicitly to text for the textbox, and the same value
        ' goes into projinfo.
        TBoxDesviacion.Text = TBarDesviacion.Value
        projinfo.desviacion = TBarDesviacion.Value
    End Sub

    Private Sub TBarMallaInicialRejilla_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarMallaInicialRejilla.Scroll
        TBoxMallaInicialRejilla.Text = TBarMallaInicialRejilla.Value
        projinfo.mallaRejiillaInicial = TBarMallaInicialRejilla.Value
    End Sub

    Private Sub TBarRadioInscrito_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarRadioInscrito.Scroll
        TBoxRadioInscrito.Text = TBarRadioInscrito.Value
        projinfo.radioInscrito = TBarRadioInscrito.Value
    End Sub

    Private Sub TBoxMaxTriangulos_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TBoxMaxTriangulos.Validating
        'Compruebo que el valor es correcto
        If Not IsNumeric(TBoxMaxTriangulos.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' Cancelling keeps the focus in the textbox until it holds a number. For example,
            ' "abc" is rejected and "500" is stored.
            e.Cancel = True
        Else
            ' The text is converted implicitly to the type of numTriangulos.
            projinfo.numTriangulos = TBoxMaxTriangulos.Text
        End If
    End Sub

    Private Sub BGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGenerar.Click
        Me.Visible = False
        ' The viewer is opened while this handler is still running, so the caller's ShowDialog
        ' returns only after the viewer has closed.
        Me.Close()
        Dim visor As New F3DVisorSIG
        visor.ShowDialog(projinfo)
        MsgBox("SALE")
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' Closing a modal form without setting DialogResult makes ShowDialog return Cancel.
        Me.Close()
    End Sub

End Class
