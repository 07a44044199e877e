Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BConfigParametrosNL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BGenerarInformesNL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGenerarInfTablaTendidosNL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BVisualizarCondFlechasCatenariasNL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGenerarInfEsfuerzosNL As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This name ends in LN, not NL. A search for the NL suffix will not find it, and the same
    ''' applies to BGenerarInfTablaLN and BApoyosSeleccionadosLN.
    ''' </summary>
    Friend WithEvents BGenerarInfCondCalculoLN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGenerarInfTablaLN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BDistancias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGenerarInfTodosNL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BCoordenadasApoyosNL As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is another LN-suffixed name, and it does not match the pattern used for
    ''' BGenerarInfApoyosSel in the first set.
    ''' </summary>
    Friend WithEvents BApoyosSeleccionadosLN As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a cached report component typed by the project itself, and it is the only report
    ''' object held on this form. Its type is a class in the PosteWin_v4._0 namespace, so renaming
    ''' that class breaks this declaration.
    ''' </summary>
    Friend WithEvents CachedCRInformePortada1 As PosteWin_v4._0.CachedCRInformePortada

    'Esta variable nos indica que el formulario MDI se carga por primera vez
    'Y que todavía no hay formularios hijos
    ''' <summary>
    ''' This is an Integer field private to this class, so it starts at 0 for every new instance of
    ''' the form. Nothing in this file sets it.
    ''' </summary>
    Private paso As Integer

    ''' <summary>
    ''' Dim at class level declares a private field. Only code inside FControladorMDI, in any of its
    ''' partial files, can reach it.
    ''' </summary>
    Dim datosGeneracionTodosInformes As DatosGeneracionInformes

    'Objeto que se usara para sincronizar el acceso a archivos cuando se exporte
End Class
