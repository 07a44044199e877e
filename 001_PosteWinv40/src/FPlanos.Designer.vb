<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPlanos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Contenedor As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Planos As System.Windows.Forms.SplitContainer
    Friend WithEvents ImagenControlActivado As System.Windows.Forms.PictureBox
    Friend WithEvents ImagenControlDesActivado As System.Windows.Forms.PictureBox
    Friend WithEvents BAumentarZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents BDisminuirZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoomCompleto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarCatenariasModoA As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarraVPlanosSeparador5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInvertirTextoPlanta As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSeleccionarArea As System.Windows.Forms.ToolStripButton
    Friend WithEvents BEliminarCatenaria As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBorrarReplanteo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarApoyo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarraVPlanosSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarApoyo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BMoverApoyoConCambioDeAltura As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRedibujarPlanos As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarraVPlanosSeparador9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BCambiarColorPlanta As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarCatenariasModoB As System.Windows.Forms.ToolStripButton
    Friend WithEvents BMoverApoyoSinCambioDeAltura As System.Windows.Forms.ToolStripButton
    Friend WithEvents BMoverApoyoModoTangente As System.Windows.Forms.ToolStripButton
    Friend WithEvents BKCatenaria As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopUpApoyo As System.Windows.Forms.ToolTip
    Friend WithEvents PanelImagenActivoPlanta As System.Windows.Forms.Panel
    Friend WithEvents PanelImagenActivoPerfil As System.Windows.Forms.Panel
    Friend WithEvents BMoverApoyoModoManual As System.Windows.Forms.ToolStripButton
    Friend WithEvents BMedirDistancia As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToMidPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToEndPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoomMouse As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToIntersection As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToPerpendicular As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToTangent As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToNearest As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSnapToNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarVanoConstante As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarraVPlanosSeparador7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInsertarAlturaConstante As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarraVPlanosSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BBarraVPlanosSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BBarraVPlanosSeparador6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BBarraVPlanosSeparador8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BBarraVPlanosSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInsertarVanoAlturaConstante As System.Windows.Forms.ToolStripButton
End Class
