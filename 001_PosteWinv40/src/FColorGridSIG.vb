Option Compare Text

#Region "Imports"

Imports MapWinGIS
Imports Microsoft.VisualBasic.CompilerServices

#End Region

Public Class FColorGridSIG

#Region "Declaraciones"

#Region "Objetos"

#End Region

#Region "Variables"

    ''' <summary>
    ''' Dice si es la primera vez en la que se muestra la ventana
    ''' </summary>
    Private esPrimeraVez As Boolean = True

#End Region

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Contruye la clase 
    ''' </summary>
    ''' <remarks>Carga los elemtos con los que el usuario va a interactuar</remarks>
    Sub New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        CargarEstructuras()
    End Sub

    ''' <summary>
    ''' PredefinedColorScheme
    ''' </summary>
    Private Sub CargarEstructuras()
        Dim F As Reflection.FieldInfo

        'PredefinedColorScheme
        CBColoresSchema.Items.Clear()
        For Each F In GetType(MapWinGIS.PredefinedColorScheme).GetFields
            ' IsSpecialName skips the enum's hidden value__ field, so the list holds only the
            ' named members, in reflection order.
            If F.IsSpecialName = False Then
                CBColoresSchema.Items.Add(F.Name)
            End If
        Next F
        ' Fixed default positions; they throw if the enum ever has fewer members.
        CBColoresSchema.SelectedIndex = 1

        'tkInterpolationMode
        CBResolucionAlta.Items.Clear()
        For Each F In GetType(MapWinGIS.tkInterpolationMode).GetFields

            If F.IsSpecialName = False Then
                CBResolucionAlta.Items.Add(F.Name)
            End If
        Next F
        CBResolucionAlta.SelectedIndex = 3

        CBResolucionBaja.Items.Clear()
        For Each F In GetType(MapWinGIS.tkInterpolationMode).GetFields

            If F.IsSpecialName = False Then
                CBResolucionBaja.Items.Add(F.Name)
            End If
        Next F
        CBResolucionBaja.SelectedIndex = 2


        Me.CBSombreado.Checked = True

    End Sub

    ''' <summary>
    ''' Abre el formulario 
    ''' </summary>
    ''' <returns>Resultado del ShowDialog</returns>
    ''' <remarks>Se sobreescribe el ShowDialog para podercargar todos los elementos del formulario antes de mostrarse</remarks>
    Overloads Function ShowDialog(ByVal tipoAperturaVentanaColorGrid As ETipoAperturaVentanaColorGridSIG) As Object

        Select Case tipoAperturaVentanaColorGrid

            Case ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion

            Case ETipoAperturaVentanaColorGridSIG.AbrirSinCancelacion

        End Select

        ' The buttons' DialogResult values close the dialog, so the caller gets OK or Cancel,
        ' boxed as Object.
        Return MyBase.ShowDialog()

    End Function

#End Region

#Region "Eventos"

#Region "Inicio y cierre del formulario"

    ''' <summary>
    ''' Pone el formulario primero en el cursor, no es el tamaño deseado para todos los casos posibles
    ''' Para los distintos monitores se hace en OnLoad
    ''' </summary>
    ''' <remarks>Se hace esto para poner el formulario con respecto a la pantalla que tenga el cursor</remarks>
    Private Sub FAbrirGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling runs only on the first load, so a reopened instance is not scaled twice.
        If Me.esPrimeraVez Then
            EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Hace que el formulario se oscurece al salir
    ''' </summary>
    ''' <remarks>Se hace esto para que se desaparezca hacía el escritorio</remarks>
    Private Sub FSIG_FormClosing(sender As Object, _
                                 e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path: Aceptar, Cancelar and the close box.
        FormFade(Me, "out")
    End Sub

#End Region

#End Region

#Region "Metodos Públicos"

    Public Function GetSombreado() As Boolean
        Return Me.CBSombreado.Checked
    End Function

    Public Function GetBlancoONegro() As Boolean
        Return Me.CBBlancoYNegro.Checked
    End Function

    Public Function GetHistograma() As Boolean
        Return Me.CBHistograma.Checked
    End Function

    ''' <summary>
    ''' Returns a list position, not an enum value; the two match only while the enum is numbered
    ''' from zero in that same order. Returns -1 when nothing is selected, which the editable combo
    ''' allows if the user types text.
    ''' </summary>
    Public Function GetColorEsquema() As Integer
        Return Me.CBColoresSchema.SelectedIndex
    End Function

    Public Function GetTipoAltaResolucion() As Integer
        Return Me.CBResolucionAlta.SelectedIndex
    End Function

    Public Function GetTipoBajaResolucion() As Integer
        Return Me.CBResolucionBaja.SelectedIndex
    End Function

#End Region


End Class
