Option Compare Text

Partial Public Class FCriteriosCargasEstructuras_NL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the window, loads the stored structures and shades the read-only grid columns, all
    ''' before the form is first shown.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Double Buffer
        Me.SetStyle(ControlStyles.DoubleBuffer Or _
                   ControlStyles.AllPaintingInWmPaint, True)

        ' AllPaintingInWmPaint only takes effect when UserPaint is also set, so these three styles
        ' work as one set and removing this line brings back the flicker. The styles apply to the
        ' form itself, not to the grid it contains.
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Both calls use controls created in InitializeComponent, so they must stay after it;
        ' before it the WithEvents fields are still Nothing.
        CargarEstructuras()         'Cargar las estructuras que se encuentran en las base de datos
        ColorearColumnasDGV()       'Columnas de color gris

    End Sub

End Class
