Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports PosteWin_v4._0.Funciones
Imports PosteWin_v4._0.Entidades.Seguridad
Imports PosteWin_v4._0.FuncionesADO
Imports PosteWin_v4._0.LibreriaFunMap

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Until assigned, these four fields hold the language defaults: False for the three flags and
    ''' 0.0 for incrementoCota.
    ''' </summary>
    Private conservarPlantaOriginal As Boolean
    Private incrementoCota As Double
    Private colorOriginalEntidades As Boolean
    Private dibujarTablasTendidos As Boolean

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose; on the finalizer path
            ' (disposing False) other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' MyBase.Dispose runs in Finally so the form's own resources are still released if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGenerarPlanosEnTramos))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BSalir = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Contenedor = New System.Windows.Forms.ToolStripContainer()
        Me.PanelImagenActivo = New System.Windows.Forms.Panel()
        Me.ImagenControl = New System.Windows.Forms.PictureBox()
        Me.PlanoGUI = New AxVECAD_OCXLib.AxVecad()
        Me.BarraHerramientasPlanos = New System.Windows.Forms.ToolStrip()
        Me.BAumentarZoom = New System.Windows.Forms.ToolStripButton()
        Me.BDisminuirZoom = New System.Windows.Forms.ToolStripButton()
        Me.BZoomCompleto = New System.Windows.Forms.ToolStripButton()
        Me.BZoomMouse = New System.Windows.Forms.ToolStripButton()
        Me.BSeleccionarArea = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInvertirTexto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BRegenerarModelo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BGuardarPlano = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BCambiarColorPlanta = New System.Windows.Forms.ToolStripButton()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.Contenedor.ContentPanel.SuspendLayout()
        Me.Contenedor.TopToolStripPanel.SuspendLayout()
        Me.Contenedor.SuspendLayout()
        Me.PanelImagenActivo.SuspendLayout()
        CType(Me.ImagenControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlanoGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraHerramientasPlanos.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BSalir)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 449)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(600, 51)
        Me.PanelBotones.TabIndex = 0
        '
        'BSalir
        '
        Me.BSalir.BackColor = System.Drawing.Color.Goldenrod
        Me.BSalir.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BSalir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BSalir.ImageIndex = 0
        Me.BSalir.ImageList = Me.ListaImagenes
        Me.BSalir.Location = New System.Drawing.Point(11, 2)
        Me.BSalir.Margin = New System.Windows.Forms.Padding(4)
        Me.BSalir.Name = "BSalir"
        Me.BSalir.Size = New System.Drawing.Size(112, 44)
        Me.BSalir.TabIndex = 0
        Me.BSalir.Text = "Salir"
        Me.BSalir.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.Contenedor)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(600, 449)
        Me.PanelContenido.TabIndex = 0
        '
        'Contenedor
        '
        '
        'Contenedor.ContentPanel
        '
        Me.Contenedor.ContentPanel.Controls.Add(Me.PanelImagenActivo)
        Me.Contenedor.ContentPanel.Controls.Add(Me.PlanoGUI)
        Me.Contenedor.ContentPanel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Contenedor.ContentPanel.Size = New System.Drawing.Size(596, 414)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.Size = New System.Drawing.Size(596, 445)
        Me.Contenedor.TabIndex = 0
        Me.Contenedor.Text = "ToolStripContainer1"
        '
        'Contenedor.TopToolStripPanel
        '
        Me.Contenedor.TopToolStripPanel.Controls.Add(Me.BarraHerramientasPlanos)
        '
        'PanelImagenActivo
        '
        Me.PanelImagenActivo.BackColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivo.Controls.Add(Me.ImagenControl)
        Me.PanelImagenActivo.ForeColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivo.Location = New System.Drawing.Point(0, 0)
        Me.PanelImagenActivo.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelImagenActivo.Name = "PanelImagenActivo"
        Me.PanelImagenActivo.Size = New System.Drawing.Size(33, 31)
        Me.PanelImagenActivo.TabIndex = 1
        '
        'ImagenControl
        '
        Me.ImagenControl.BackColor = System.Drawing.Color.Transparent
        Me.ImagenControl.BackgroundImage = CType(resources.GetObject("ImagenControl.BackgroundImage"), System.Drawing.Image)
        Me.ImagenControl.Image = CType(resources.GetObject("ImagenControl.Image"), System.Drawing.Image)
        Me.ImagenControl.Location = New System.Drawing.Point(0, 0)
        Me.ImagenControl.Margin = New System.Windows.Forms.Padding(0)
        Me.ImagenControl.Name = "ImagenControl"
        Me.ImagenControl.Size = New System.Drawing.Size(33, 31)
        Me.ImagenControl.TabIndex = 2
        Me.ImagenControl.TabStop = False
        '
        'PlanoGUI
        '
        Me.PlanoGUI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlanoGUI.Enabled = True
        Me.PlanoGUI.Location = New System.Drawing.Point(0, 0)
        Me.PlanoGUI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PlanoGUI.Name = "PlanoGUI"
        Me.PlanoGUI.OcxState = CType(resources.GetObject("PlanoGUI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PlanoGUI.Size = New System.Drawing.Size(596, 414)
        Me.PlanoGUI.TabIndex = 0
        '
        'BarraHerramientasPlanos
        '
        Me.BarraHerramientasPlanos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BarraHerramientasPlanos.BackColor = System.Drawing.SystemColors.Control
        Me.BarraHerramientasPlanos.Dock = System.Windows.Forms.DockStyle.None
        Me.BarraHerramientasPlanos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BarraHerramientasPlanos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BAumentarZoom, Me.BDisminuirZoom, Me.BZoomCompleto, Me.BZoomMouse, Me.BSeleccionarArea, Me.ToolStripSeparator1, Me.BInvertirTexto, Me.ToolStripSeparator2, Me.BCambiarColorPlanta, Me.BRegenerarModelo, Me.ToolStripSeparator3, Me.BGuardarPlano, Me.ToolStripSeparator4})
        Me.BarraHerramientasPlanos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.BarraHerramientasPlanos.Location = New System.Drawing.Point(0, 0)
        Me.BarraHerramientasPlanos.Name = "BarraHerramientasPlanos"
        Me.BarraHerramientasPlanos.Padding = New System.Windows.Forms.Padding(0)
        Me.BarraHerramientasPlanos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.BarraHerramientasPlanos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BarraHerramientasPlanos.Size = New System.Drawing.Size(596, 31)
        Me.BarraHerramientasPlanos.Stretch = True
        Me.BarraHerramientasPlanos.TabIndex = 0
        '
        'BAumentarZoom
        '
        Me.BAumentarZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAumentarZoom.Image = CType(resources.GetObject("BAumentarZoom.Image"), System.Drawing.Image)
        Me.BAumentarZoom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BAumentarZoom.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BAumentarZoom.Name = "BAumentarZoom"
        Me.BAumentarZoom.Size = New System.Drawing.Size(24, 28)
        Me.BAumentarZoom.Text = "Aumentar Zoom"
        '
        'BDisminuirZoom
        '
        Me.BDisminuirZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BDisminuirZoom.Image = CType(resources.GetObject("BDisminuirZoom.Image"), System.Drawing.Image)
        Me.BDisminuirZoom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BDisminuirZoom.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BDisminuirZoom.Name = "BDisminuirZoom"
        Me.BDisminuirZoom.Size = New System.Drawing.Size(24, 28)
        Me.BDisminuirZoom.Text = "Reducir Zoom"
        '
        'BZoomCompleto
        '
        Me.BZoomCompleto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomCompleto.Image = CType(resources.GetObject("BZoomCompleto.Image"), System.Drawing.Image)
        Me.BZoomCompleto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BZoomCompleto.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BZoomCompleto.Name = "BZoomCompleto"
        Me.BZoomCompleto.Size = New System.Drawing.Size(28, 28)
        Me.BZoomCompleto.Text = "Zoom Completo"
        '
        'BZoomMouse
        '
        Me.BZoomMouse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomMouse.Image = CType(resources.GetObject("BZoomMouse.Image"), System.Drawing.Image)
        Me.BZoomMouse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BZoomMouse.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BZoomMouse.Name = "BZoomMouse"
        Me.BZoomMouse.Size = New System.Drawing.Size(24, 28)
        Me.BZoomMouse.Text = "Zoom Click Izquierdo"
        '
        'BSeleccionarArea
        '
        Me.BSeleccionarArea.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSeleccionarArea.Image = My.Resources.Resources.SELECCIONARAREA
        Me.BSeleccionarArea.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSeleccionarArea.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BSeleccionarArea.Name = "BSeleccionarArea"
        Me.BSeleccionarArea.Size = New System.Drawing.Size(28, 28)
        Me.BSeleccionarArea.Text = "Seleccionar área"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'BInvertirTexto
        '
        Me.BInvertirTexto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInvertirTexto.Image = My.Resources.Resources.INVERTIR
        Me.BInvertirTexto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInvertirTexto.Name = "BInvertirTexto"
        Me.BInvertirTexto.Size = New System.Drawing.Size(23, 28)
        Me.BInvertirTexto.Text = "Invertir texto de la planta (Excepto denominación del apoyo)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'BRegenerarModelo
        '
        Me.BRegenerarModelo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BRegenerarModelo.Image = My.Resources.Resources.REDIBUJAR
        Me.BRegenerarModelo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRegenerarModelo.Name = "BRegenerarModelo"
        Me.BRegenerarModelo.Size = New System.Drawing.Size(23, 28)
        Me.BRegenerarModelo.Text = "Regenerar modelo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'BGuardarPlano
        '
        Me.BGuardarPlano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BGuardarPlano.Image = CType(resources.GetObject("BGuardarPlano.Image"), System.Drawing.Image)
        Me.BGuardarPlano.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BGuardarPlano.ImageTransparentColor = System.Drawing.Color.Black
        Me.BGuardarPlano.Name = "BGuardarPlano"
        Me.BGuardarPlano.Size = New System.Drawing.Size(23, 28)
        Me.BGuardarPlano.Text = "Guardar plano en .dwg"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'BCambiarColorPlanta
        '
        Me.BCambiarColorPlanta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCambiarColorPlanta.Image = My.Resources.Resources.CAMBIARCOLOR
        Me.BCambiarColorPlanta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCambiarColorPlanta.Name = "BCambiarColorPlanta"
        Me.BCambiarColorPlanta.Size = New System.Drawing.Size(23, 28)
        Me.BCambiarColorPlanta.Text = "Cambiar color de las entidades no relevantes del trazado de la planta"
        '
        'FGenerarPlanosEnTramos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(600, 500)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FGenerarPlanosEnTramos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Plano generado en tramos"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.Contenedor.ContentPanel.ResumeLayout(False)
        Me.Contenedor.TopToolStripPanel.ResumeLayout(False)
        Me.Contenedor.TopToolStripPanel.PerformLayout()
        Me.Contenedor.ResumeLayout(False)
        Me.Contenedor.PerformLayout()
        Me.PanelImagenActivo.ResumeLayout(False)
        CType(Me.ImagenControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlanoGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraHerramientasPlanos.ResumeLayout(False)
        Me.BarraHerramientasPlanos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' PanelContenido is added to Controls before PanelBotones, so PanelBotones docks to the bottom
    ''' first and the Fill panel takes the rest: a 500 client height minus 51 leaves 449, matching
    ''' PanelContenido's height and PanelBotones' top.
    ''' </summary>
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    ''' <summary>
    ''' BSalir takes image index 0 from this list, so the "Ok.bmp" entry must keep that position.
    ''' </summary>
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    ''' <summary>
    ''' BSalir carries DialogResult.OK, so a click closes the form with OK when it is shown modally,
    ''' without any handler.
    ''' </summary>
    Friend WithEvents BSalir As System.Windows.Forms.Button
    ''' <summary>
    ''' Its Fixed3D border takes 2 pixels per side, leaving 596x445 for Contenedor, which splits
    ''' that height into the 31-pixel toolbar and the 414-pixel content panel.
    ''' </summary>
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    ''' <summary>
    ''' PlanoGUI restores its ActiveX state from the form's resources (OcxState), so that resource
    ''' must stay in step with the control.
    ''' </summary>
    Friend WithEvents PlanoGUI As AxVECAD_OCXLib.AxVecad
    ''' <summary>
    ''' Unlike the other controls this toolbar is Private. With HorizontalStackWithOverflow, buttons
    ''' that do not fit in the width move into its overflow menu.
    ''' </summary>
    Private WithEvents BarraHerramientasPlanos As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The zoom and area buttons show only their image, at native size because ImageScaling is
    ''' None.
    ''' </summary>
    Friend WithEvents BAumentarZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents BDisminuirZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoomCompleto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSeleccionarArea As System.Windows.Forms.ToolStripButton
    Friend WithEvents Contenedor As System.Windows.Forms.ToolStripContainer
    Friend WithEvents BZoomMouse As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This button uses Black as its image transparency, while the other image buttons use either
    ''' Magenta or the same color as ListaImagenes.
    ''' </summary>
    Friend WithEvents BGuardarPlano As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This panel is added to the content panel before PlanoGUI, so it sits above the Fill-docked
    ''' plan control in the top-left 33x31 corner, the same size as ImagenControl.
    ''' </summary>
    Friend WithEvents PanelImagenActivo As System.Windows.Forms.Panel
    Friend WithEvents ImagenControl As System.Windows.Forms.PictureBox
    Friend WithEvents BRegenerarModelo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInvertirTexto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The toolbar's AddRange sets the button order, not these declarations: BCambiarColorPlanta
    ''' sits before BRegenerarModelo there.
    ''' </summary>
    Friend WithEvents BCambiarColorPlanta As System.Windows.Forms.ToolStripButton
End Class
