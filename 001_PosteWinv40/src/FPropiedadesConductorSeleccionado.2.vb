Partial Public Class FPropiedadesConductorSeleccionado
    Inherits System.Windows.Forms.Form

    ' ''''''''''''''''''''''''''''''''''''''
    ' Variables privadas de la clase
    ' ''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 5 by 6 Booleans, indexed 0 to 4 and 0 to 5.
    ''' </summary>
    Private matrizEnPorcentaje(4, 5) As Boolean                 ' para saber cuáles campos de las 5 zondas de los 5 conductos de una LBT están llenos
    Private esNuevo As Boolean = False
    Private esPrimeraVez As Boolean = True
    ' ''''''''''''''''''''''''''''''''''''''
    ' Carga inicial
    ' ''''''''''''''''''''''''''''''''''''''

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' DoubleBuffer only takes effect together with AllPaintingInWmPaint and UserPaint, which
        ' is why all three are set.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        ' Añade cualquier inicialización después de la llamada a InitializeComponent().
        CargarEstructuras()

    End Sub

    ''' <summary>
    ''' This is called only from the constructor, since calling it again would add each cable
    ''' function to the list a second time.
    ''' </summary>
    Private Sub CargarEstructuras()

        ' Cargar las funciones de cable posibles
        For Each funcionCable As String In MConfiguracion.FUNCION_CABLE
            Me.CBFuncionCable.Items.Add(funcionCable)
        Next

    End Sub

    ''' <summary>
    ''' The same form instance can be shown many times, so every call first clears and re-enables
    ''' the fields before loading this conductor's values.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef conductorEnLinea As MClases_Genericas.CConductorEnLinea, ByVal esNuevo As Boolean) As System.Windows.Forms.DialogResult
        Me.conductorEnLinea = conductorEnLinea
        Me.esNuevo = esNuevo
        ' This must run before CargarCampos, or a combo selection from the previous conductor
        ' could remain when the new one has no value for it.
        ResetearCampos()                                ' campos del formulario
        HabilitaCampos(True)
        ' Reset on every showing so a value left by an earlier conductor is not seen by
        ' CargarCampos.
        funcionCable_OLD = -1
        CargarCampos()
        TabZonas.SelectedIndex = 0                      ' Pone tab pos 0 (primer tab)
        TBNumCablesLinea.Select()                       ' Pruebo a ponerle el foco
        ' With no arguments this resolves to the inherited Form.ShowDialog, not back to this
        ' overload, so it does not recurse.
        Return Me.ShowDialog                            ' Llama a la funcion original
    End Function


    Private Sub ResetearCampos()
        CBFuncionCable.SelectedIndex = -1
        CBAisladoresAmarre.SelectedIndex = -1
        CBAisladoresSuspension.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Only the cable function combo and the zone boxes are toggled, so the insulator combos and
    ''' the number of cables are left as they are.
    ''' </summary>
    Private Sub HabilitaCampos(Optional ByVal habilitar As Boolean = True)
        CBFuncionCable.Enabled = habilitar

        TBZonaACond1.Enabled = habilitar
        TBZonaACond2.Enabled = habilitar
        TBZonaACond3.Enabled = habilitar
        TBZonaACond4.Enabled = habilitar
        TBZonaACond5.Enabled = habilitar
        TBZonaBCond1.Enabled = habilitar
        TBZonaBCond2.Enabled = habilitar
        TBZonaBCond3.Enabled = habilitar
        TBZonaBCond4.Enabled = habilitar
        TBZonaBCond5.Enabled = habilitar
        TBZonaCCond1.Enabled = habilitar
        TBZonaCCond2.Enabled = habilitar
        TBZonaCCond3.Enabled = habilitar
        TBZonaCCond4.Enabled = habilitar
        TBZonaCCond5.Enabled = habilitar
        TBZonaUcond1.Enabled = habilitar
        TBZonaUcond2.Enabled = habilitar
        TBZonaUcond3.Enabled = habilitar
        TBZonaUcond4.Enabled = habilitar
        TBZonaUcond5.Enabled = habilitar

        ' The Accept button is enabled whatever the value of habilitar.
        BAceptar.Enabled = True
    End Sub
End Class
