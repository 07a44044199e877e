' Holds the Windows Forms designer half of a map form that implements MapWinGIS's ICallback
' interface. It declares the map control, the legend, the menus and toolbar buttons, the OK and
' Cancel panel, the status label and the progress bar. It also keeps the form's private state: a
' work mode, a flag for capturing profile coordinates, a zoom level, a temporary shapefile and a
' grid color scheme. Option Compare Text makes string comparisons with = and Like in this file
' ignore letter case.
Option Compare Text
Imports MapWinGIS
Imports MClases_Genericas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements ICallback

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if releasing the designer
        ' components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so only the base class
            ' cleanup runs; components is also Nothing when the designer created no component
            ' needing disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base form chooses the matching cleanup
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents so that any Handles clause on this control's events binds when the field
    ''' is assigned.
    ''' </summary>
    Friend WithEvents map As AxMapWinGIS.AxMap
    Friend WithEvents BarraMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents BContorno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents BarraHerramientas As System.Windows.Forms.ToolStrip
    Friend WithEvents BNinguno As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BPan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFullExtents As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRedibujar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarNodoTrazado As System.Windows.Forms.ToolStripButton
    Friend WithEvents EliminarTrazado As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarTodo As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The legend control from the LegendControl library sits beside the map in the designer
    ''' layout.
    ''' </summary>
    Friend WithEvents leyenda As LegendControl.Legend
    Friend WithEvents BZoomPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoomNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LBarraEstado As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BTrazaPerfil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarCapa As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents BZoomLayer As System.Windows.Forms.ToolStripButton
    Friend WithEvents BarraProgreso As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents LdXdY As System.Windows.Forms.Label
    Friend WithEvents B3D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCruzamientos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BEliminarUltimoNodoTrazado As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCrearShapeFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents BEliminarShapeFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBorrarShape As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCrearShape As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCoordenadasTrazado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BInsertarCapa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BInsertarCapaArchivos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BInsertarCapaOnline As System.Windows.Forms.ToolStripMenuItem

#Region "Variables"

    ''' <summary>
    ''' Starts at the enum's default value, the member equal to zero, until it is assigned.
    ''' </summary>
    Private modotrabajo As SIG_ModoTrabajo
    ''' <summary>
    ''' Starts as False, so no profile coordinates are captured until it is set.
    ''' </summary>
    Private hayQueObtenerCoordenadasPerfil As Boolean

    ''' <summary>
    ''' Starts at 0 like any Integer field.
    ''' </summary>
    Private ZoomLevel As Integer

    ' ''''''''''''''''''''''''''''''''
    'PUNTOS DE LA LINEA CREADA EN EL DRAWING LAYER
    ' ''''''''''''''''''''''''''''''''''

    '*****************************
    'SHAPEFILE TEMPORAL QUE VOY CREANDO DURANTE LA CREACION DEL SHAPEFILE
    '******************************
    Private shapeFileTmpACrearShape As CShapeFile_SIG

    '*******************************
    'VARIABLES PARA DAR COLOR AL GRID
    '********************************
    Private gridColorEsquema As GridColorScheme
#End Region

End Class
