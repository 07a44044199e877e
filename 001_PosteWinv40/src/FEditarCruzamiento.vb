Imports PosteWin_v4._0.MClases_Genericas
Imports System.Windows.Forms.DataVisualization.Charting
Imports PosteWin_v4._0.MDatosComunes


Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

    Dim eliminandoNodo As Boolean = False
    Dim hayValoresCeldasIncorrectas As Boolean = False
    'Indica que es el cruzamiento sobre el que se va a actuar:creado u original (Object: sus métodos, propios de cada tipo de cruzamiento, se enlazan al ejecutarse)
    Dim cruzamiento As Object = Nothing

    'Indica si se ha seleccionado una carretera en el formulario para cotas,
    'en tal caso el cruzamiento no se creará y se utilizará para calcular las cotas 
    'necesarias

    'Indica si se trata de un caso de edición de un cruzamiento
    Dim esCasoEdicionCruzamiento As Boolean = False

    'Indica la posición del nodo de Borde-Borde del cruzamiento genérico

    'Indica la posición del nodo de Borde-Borde del cruzamiento genérico

    'Almacena los nodos posibles de borde del cruzamiento
    Dim listaNodosBorder As List(Of CPunto) = New List(Of CPunto)

    'Indica las distancias al punto origen que son aceptadas
    Dim valorMinimoDistOrigen As Double = 0
    Dim valorMaximoDistOrigen As Double = 0

    'Almacena las distancias al punto Origen de ambos bordes
    Dim distOrigenBorder1 As Double = 0
    Dim distOrigenBorder2 As Double = 0

    'Indica si el punto a mover el actual el primer punto de selección
    Dim esPrimerPunto As Boolean = True

    'Se facilitan tres variables para calcular la anchura para elCruzamiento Genérico
    Dim valorMinimoDistOrigenCruzGen As Double = 0
    Dim valorMaximoDistOrigenCruzGen As Double = 0

    'Almacena la distancia al origen del punto de estación que se está moviendo temporalmente
    Dim distPuntoOrigenTmpCruz As Double = 0
    ''' <summary>
    ''' Generic crossings and buildings each keep their own temporary distance, so moving a point in
    ''' one case leaves the other values untouched.
    ''' </summary>
    Dim distPuntoOrigenTmpCruzGen As Double = 0
    Dim distPuntoOrigenTmpCruzEdificio As Double = 0

    'Inica si se va a recalcular el PuntoOrigen cuando se mueva
    Dim recalcularPuntoOrigenTmpCruz As Boolean = False
    ''' <summary>
    ''' The generic and building flags start False, so the origin point is only recalculated once
    ''' something sets them.
    ''' </summary>
    Dim recalcularPuntoOrigenTmpCruzGen As Boolean = False
    Dim recalcularPuntoOrigenTmpCruzEdificio As Boolean = False

    'Indica el radioButton que está activado para su cálculo

    'Indica la altura del panel otros obstáculos
    Dim contenidoAnchuraTmpCruz As Double = 0
    ''' <summary>
    ''' The in-route width is held apart from the plain width, so each field can change without
    ''' altering the other.
    ''' </summary>
    Dim contenidoAnchuraEnTrazadoTmpCruz As Double = 0
    Dim contenidoAnchuraTmpCruzGen As Double = 0
    Dim contenidoAnchuraTmpCruzEdificio As Double = 0

    'Indice la altura de inicial del panel
    Dim alturaPanelLinElectricaInicial As Double = 0

    Dim esPrimeraVez As Boolean = True

    Dim handlerEliminados As Boolean = False

    ''' <summary>
    ''' The base name must match the embedded resource name exactly. A mismatch shows up only when
    ''' the first image is requested, as a MissingManifestResourceException, not when the form is
    ''' built.
    ''' </summary>
    Dim recursosImagenes As New System.Resources.ResourceManager("PosteWin_v4._0.Resources", System.Reflection.Assembly.GetExecutingAssembly())

    Public Sub New()
        InitializeComponent()
        ' Painting happens only in WM_PAINT and into a back buffer, so the dialog does not flicker
        ' when redrawn. UserPaint is set next because AllPaintingInWmPaint has effect only
        ' together with it.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub


    ''' <summary>
    ''' Muestra el formulario de edición de cruzamientos, en los casos en los que el cruzamiento estaba en un vano,
    ''' y se ha podido crear, de manera que se pasa un cruzamiento ya existente para copiar sus valores.
    ''' </summary>
    ''' <param name="cruzamientoACopiar">Cruzamiento el cual se va a copiar</param>
    ''' <remarks></remarks>
    Public Shadows Sub Show(ByRef cruzamientoACopiar As CCruzMadre)
        'Comprobamos si es nulo
        If cruzamientoACopiar IsNot Nothing Then
            'Cargamos los datos
            CargarDatosBasicos(cruzamientoACopiar)
            ' The checks run after the copy so that copied values that are out of range are
            ' flagged before the dialog appears. Calling them before CargarDatosBasicos would
            ' check the previous field contents instead.
            ComprobarErroresEnCamposParticulares()
            ComprobarErroresEnDGV()
        End If
        ' The dialog opens even when there is nothing to copy, and in that case the fields keep
        ' their current contents. The call is modal, so the caller waits here until the dialog is
        ' closed.
        Me.ShowDialog()
    End Sub

    Dim actualizarGUITrasSalir As Boolean = False

End Class
