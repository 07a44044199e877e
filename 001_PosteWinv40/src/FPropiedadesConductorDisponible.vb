' Shows the properties of an available conductor in a modal dialog by copying each value into a
' text box. Callers use the ShowDialog overload, which fills the fields before the form opens.
' When the form loads it scales itself on the first load only, and it fades in on every load. It
' fades out as it closes.
Option Compare Text
Imports MClases_Genericas
Public Class FPropiedadesConductorDisponible
    ''' <summary>
    ''' Set to False after the first Load, so showing the same instance again does not scale it a
    ''' second time.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Public Sub New()
        InitializeComponent()
        ' Double buffering combined with AllPaintingInWmPaint reduces flicker while the form
        ' redraws or fades.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Fills the fields and then shows the base modal dialog. The argument is only read, even
    ''' though it is passed ByRef.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef conductorDisponible As CConductorDisponible) As DialogResult
        If Not conductorDisponible Is Nothing Then
            CargarDatosEnCampos(conductorDisponible)
        Else
            ' A null conductor returns None and the form is never shown, so Load and the fade
            ' never run.
            Return Windows.Forms.DialogResult.None
        End If
        Return MyBase.ShowDialog()
    End Function

    Private Sub CargarDatosEnCampos(ByRef conductorDisponible As CConductorDisponible)
        TBNombre.Text = conductorDisponible.GetNombre
        TBNombreUNE.Text = conductorDisponible.GetNombreUNE
        TBSeccion.Text = conductorDisponible.GetSeccion
        TBModuloElasticidad.Text = conductorDisponible.GetModuloElasticidad
        TBPeso.Text = conductorDisponible.GetPeso
        TBDiametroAparente.Text = conductorDisponible.GetDiametroAparente
        TBCargaRotura.Text = conductorDisponible.GetCargaRotura
        TBCoeficienteDilatacion.Text = conductorDisponible.GetCoeficienteDilatacion
        TBResistenciaA20Grados.Text = conductorDisponible.GetResistencia
        Dim condiciones As CCondicionesLimitantesTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense
        ' ZonaA
        TBZonaACond1.Text = conductorDisponible.GetZonaACond1
        TBZonaACond2.Text = conductorDisponible.GetZonaACond2
        ' ZonaB
        TBZonaBCond1.Text = conductorDisponible.GetZonaBCond1
        TBZonaBCond2.Text = conductorDisponible.GetZonaBCond2
        TBZonaBCond3.Text = conductorDisponible.GetZonaBCond3
        TBZonaBCond4.Text = conductorDisponible.GetZonaBCond4
        ' ZonaC
        TBZonaCCond1.Text = conductorDisponible.GetZonaCCond1
        TBZonaCCond2.Text = conductorDisponible.GetZonaCCond2
        TBZonaCCond3.Text = conductorDisponible.GetZonaCCond3
        TBZonaCCond4.Text = conductorDisponible.GetZonaCCond4
    End Sub

    Private Sub FPropiedadesConductorDisponible_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling runs only on the first Load of this instance.
        If esPrimeraVez Then
            Call EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' The fade-in runs on every Load, after any scaling.
        Call FormFade(Me, "in")
    End Sub

    Private Sub FPropiedadesConductorDisponible_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs when the form starts closing, before it disappears.
        Call FormFade(Me, "out")
    End Sub
End Class
