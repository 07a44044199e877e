Option Compare Text

Public NotInheritable Partial Class FAcercaDe
    Dim esPrimeraVez As Boolean = True

    Public Sub New()
        MyBase.New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Painting everything off-screen in WM_PAINT reduces flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    Private Sub FAcercaDe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Ten en cuenta que todos los valores predeterminados se establecen por medio de Mi Aplicación en el panel Aplicación
        ' de las Propiedades del proyecto (en el menú Proyecto).


        ' Título de la ventana de Acerca de
        ' 
        Dim titulo As String
        If My.Application.Info.Title <> "" Then
            titulo = My.Application.Info.Title
        Else
            titulo = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' The title is a fixed text and does not follow the assembly title.
        Me.Text = String.Format("Acerca de {0}", "Postewin v5.2")

        ' Inicializa los controles de texto del cuadro de diálogo en la pantalla.
        '
        ' El texto de información sobre la versión del ensamblado se ha configurado en la página Aplicación de las 
        ' propiedades del proyecto. 
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Versión {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
        ' Doy formato al formulario en concordancia con la resolución de la pantalla
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Le doy el efecto fade con su Fade In
        FormFade(Me, "in")
    End Sub

    Private Sub BContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContinuar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, so the button and the Esc key (the form's CancelButton) both fade
    ''' out.
    ''' </summary>
    Private Sub CerrandoFormulario(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Le doy el efecto fade con su Fade Out
        FormFade(Me, "out")
    End Sub
End Class
