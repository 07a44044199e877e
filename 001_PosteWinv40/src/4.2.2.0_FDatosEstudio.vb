''' <summary>
''' Dialog for editing the study's data: reference, company, contact people, study number and
''' project name. Show fetches the data object from the executable's configuration, copies its five
''' values into the text boxes and opens the form modally. Only the accept button writes the boxes
''' back into that same object, so closing any other way leaves it unchanged. Load scales the form
''' once per instance and fades it in, and closing fades it out.
''' </summary>
Public Class FDatosEstudio

    ' ***********************************************************************************
    ' CLASE FDatosEstudio
    ' Formulario para insertar los datos del estudio
    ' ***********************************************************************************

#Region "Atributos"

    ''' <summary>
    ''' Set only by Show, and GuardarDatosEstudio writes into it, so Show must run before accepting.
    ''' </summary>
    Private datosEstudio As MClases_Genericas.CDatosEstudio
    ''' <summary>
    ''' Keeps a repeated Load on this instance from scaling the form a second time.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

#End Region

#Region "Constructor"

    Public Sub New()

        MyBase.New()

        'Esta llamada es exigida por el Diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Me.SetStyle(ControlStyles.DoubleBuffer _
            Or ControlStyles.AllPaintingInWmPaint, _
            True)
        ' Combined with the double buffering above, this has the form paint itself, which reduces
        ' flicker.
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' Shadows hides Form.Show, so loading only happens when called through an FDatosEstudio
    ''' reference.
    ''' </summary>
    Public Shadows Sub Show()

        'Obtenemos los datos del estudio de la configuración del ejecutable
        datosEstudio = MConfiguracionEjecutable.General.GetDatosEstudio
        CargarDatosEstudio()
        Me.TBReferencia.Select()
        Me.ShowDialog()

    End Sub

#End Region

#Region "Métodos privados"

    Private Sub CargarDatosEstudio()

        Me.TBReferencia.Text = datosEstudio.GetReferencia
        Me.TBEmpresa.Text = datosEstudio.GetEmpresa
        Me.TBPersContacto.Text = datosEstudio.GetPersonasContacto
        Me.TBNumeroEstudio.Text = datosEstudio.GetNumeroEstudio
        Me.TBNombreProyecto.Text = datosEstudio.GetNombreProyecto

    End Sub

    Private Sub GuardarDatosEstudio()

        datosEstudio.SetReferencia(Me.TBReferencia.Text)
        datosEstudio.SetEmpresa(Me.TBEmpresa.Text)
        datosEstudio.SetPersonasContacto(Me.TBPersContacto.Text)
        datosEstudio.SetNumeroEstudio(Me.TBNumeroEstudio.Text)
        datosEstudio.SetNombreProyecto(Me.TBNombreProyecto.Text)

    End Sub

#End Region

#Region "Manejadores eventos"

    Private Sub bAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        GuardarDatosEstudio()
        ' Setting DialogResult closes the modal dialog and makes ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub FDatosEstudio_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.TBReferencia.Select()
        Me.TBReferencia.SelectAll()

        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

    End Sub

    Private Sub FDatosEstudio_FormClosing(sender As Object, _
                                      e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        FormFade(Me, "out")

    End Sub

#End Region

End Class
