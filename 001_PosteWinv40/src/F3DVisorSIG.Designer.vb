Imports AxTKTINVUCLib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F3DVisorSIG
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F3DVisorSIG))
        Me.CMenuPicInPic = New System.Windows.Forms.ContextMenu
        Me.MenuSuperUserView = New System.Windows.Forms.MenuItem
        Me.MenuParticipatorView = New System.Windows.Forms.MenuItem
        Me.MenuBlimpView = New System.Windows.Forms.MenuItem
        Me.MenuHidePip = New System.Windows.Forms.MenuItem
        Me.PanelContenedor = New System.Windows.Forms.Panel
        Me.BarraHerramientas = New System.Windows.Forms.ToolBar
        Me.Super = New System.Windows.Forms.ToolBarButton
        Me.Participator = New System.Windows.Forms.ToolBarButton
        Me.Blimp = New System.Windows.Forms.ToolBarButton
        Me.Picinpic = New System.Windows.Forms.ToolBarButton
        Me.Separator2 = New System.Windows.Forms.ToolBarButton
        Me.Rotate = New System.Windows.Forms.ToolBarButton
        Me.Pan = New System.Windows.Forms.ToolBarButton
        Me.ZoomIn = New System.Windows.Forms.ToolBarButton
        Me.ZoomOut = New System.Windows.Forms.ToolBarButton
        Me.Separator3 = New System.Windows.Forms.ToolBarButton
        Me.Compass = New System.Windows.Forms.ToolBarButton
        Me.Token = New System.Windows.Forms.ToolBarButton
        Me.Separator4 = New System.Windows.Forms.ToolBarButton
        Me.Save = New System.Windows.Forms.ToolBarButton
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelVisor = New System.Windows.Forms.Panel
        Me.panelPicInPic = New System.Windows.Forms.Panel
        Me.tinVisorPequenio = New AxTKTINVUCLib.Axtktinvuc
        Me.tinVisor = New AxTKTINVUCLib.Axtktinvuc
        Me.LEscalaElevacion = New System.Windows.Forms.Label
        Me.ElevationScale = New System.Windows.Forms.TrackBar
        Me.BarraEstado = New System.Windows.Forms.StatusStrip
        Me.LProgreso = New System.Windows.Forms.ToolStripStatusLabel
        Me.PorcentajeOperacion = New System.Windows.Forms.ToolStripProgressBar
        Me.PanelContenedor.SuspendLayout()
        Me.PanelVisor.SuspendLayout()
        Me.panelPicInPic.SuspendLayout()
        CType(Me.tinVisorPequenio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tinVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ElevationScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraEstado.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMenuPicInPic
        '
        Me.CMenuPicInPic.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuSuperUserView, Me.MenuParticipatorView, Me.MenuBlimpView, Me.MenuHidePip})
        Me.CMenuPicInPic.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'MenuSuperUserView
        '
        Me.MenuSuperUserView.Index = 0
        Me.MenuSuperUserView.RadioCheck = True
        Me.MenuSuperUserView.Text = "Super User View"
        '
        'MenuParticipatorView
        '
        Me.MenuParticipatorView.Index = 1
        Me.MenuParticipatorView.RadioCheck = True
        Me.MenuParticipatorView.Text = "Participator View"
        '
        'MenuBlimpView
        '
        Me.MenuBlimpView.Index = 2
        Me.MenuBlimpView.RadioCheck = True
        Me.MenuBlimpView.Text = "Blimp View"
        '
        'MenuHidePip
        '
        Me.MenuHidePip.Index = 3
        Me.MenuHidePip.RadioCheck = True
        Me.MenuHidePip.Text = "Hide PIP"
        '
        'PanelContenedor
        '
        Me.PanelContenedor.Controls.Add(Me.BarraHerramientas)
        Me.PanelContenedor.Controls.Add(Me.PanelVisor)
        Me.PanelContenedor.Controls.Add(Me.LEscalaElevacion)
        Me.PanelContenedor.Controls.Add(Me.ElevationScale)
        Me.PanelContenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenedor.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenedor.Name = "PanelContenedor"
        Me.PanelContenedor.Size = New System.Drawing.Size(590, 438)
        Me.PanelContenedor.TabIndex = 5
        '
        'BarraHerramientas
        '
        Me.BarraHerramientas.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.BarraHerramientas.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.Super, Me.Participator, Me.Blimp, Me.Picinpic, Me.Separator2, Me.Rotate, Me.Pan, Me.ZoomIn, Me.ZoomOut, Me.Separator3, Me.Compass, Me.Token, Me.Separator4, Me.Save})
        Me.BarraHerramientas.DropDownArrows = True
        Me.BarraHerramientas.ImageList = Me.ImageList
        Me.BarraHerramientas.Location = New System.Drawing.Point(0, 0)
        Me.BarraHerramientas.Name = "BarraHerramientas"
        Me.BarraHerramientas.ShowToolTips = True
        Me.BarraHerramientas.Size = New System.Drawing.Size(590, 28)
        Me.BarraHerramientas.TabIndex = 8
        '
        'Super
        '
        Me.Super.DropDownMenu = Me.CMenuPicInPic
        Me.Super.ImageIndex = 0
        Me.Super.Name = "Super"
        Me.Super.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Super.Tag = "super"
        Me.Super.ToolTipText = "Super User View"
        '
        'Participator
        '
        Me.Participator.ImageIndex = 10
        Me.Participator.Name = "Participator"
        Me.Participator.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Participator.Tag = "participator"
        Me.Participator.ToolTipText = "Participator View"
        '
        'Blimp
        '
        Me.Blimp.ImageIndex = 13
        Me.Blimp.Name = "Blimp"
        Me.Blimp.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Blimp.Tag = "blimp"
        Me.Blimp.ToolTipText = "Blimp View"
        '
        'Picinpic
        '
        Me.Picinpic.DropDownMenu = Me.CMenuPicInPic
        Me.Picinpic.ImageIndex = 9
        Me.Picinpic.Name = "Picinpic"
        Me.Picinpic.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.Picinpic.Tag = "picinpic"
        Me.Picinpic.ToolTipText = "Change Picture In Picture View"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Rotate
        '
        Me.Rotate.ImageIndex = 4
        Me.Rotate.Name = "Rotate"
        Me.Rotate.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Rotate.Tag = "rotar"
        Me.Rotate.ToolTipText = "Rotar"
        '
        'Pan
        '
        Me.Pan.ImageIndex = 5
        Me.Pan.Name = "Pan"
        Me.Pan.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Pan.Tag = "pan"
        Me.Pan.ToolTipText = "Pan"
        '
        'ZoomIn
        '
        Me.ZoomIn.ImageIndex = 3
        Me.ZoomIn.Name = "ZoomIn"
        Me.ZoomIn.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ZoomIn.Tag = "zoomin"
        Me.ZoomIn.ToolTipText = "Zoom In"
        '
        'ZoomOut
        '
        Me.ZoomOut.ImageIndex = 2
        Me.ZoomOut.Name = "ZoomOut"
        Me.ZoomOut.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ZoomOut.Tag = "zoomout"
        Me.ZoomOut.ToolTipText = "Zoom Out"
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Compass
        '
        Me.Compass.ImageIndex = 12
        Me.Compass.Name = "Compass"
        Me.Compass.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Compass.Tag = "compass"
        Me.Compass.ToolTipText = "Toggle Compass"
        '
        'Token
        '
        Me.Token.ImageIndex = 11
        Me.Token.Name = "Token"
        Me.Token.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Token.Tag = "token"
        Me.Token.ToolTipText = "Toggle Token"
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        Me.Separator4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Save
        '
        Me.Save.ImageIndex = 6
        Me.Save.Name = "Save"
        Me.Save.Tag = "guardar"
        Me.Save.ToolTipText = "Guardar (.bmp)"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        Me.ImageList.Images.SetKeyName(4, "")
        Me.ImageList.Images.SetKeyName(5, "")
        Me.ImageList.Images.SetKeyName(6, "")
        Me.ImageList.Images.SetKeyName(7, "")
        Me.ImageList.Images.SetKeyName(8, "")
        Me.ImageList.Images.SetKeyName(9, "")
        Me.ImageList.Images.SetKeyName(10, "")
        Me.ImageList.Images.SetKeyName(11, "")
        Me.ImageList.Images.SetKeyName(12, "")
        Me.ImageList.Images.SetKeyName(13, "")
        Me.ImageList.Images.SetKeyName(14, "")
        Me.ImageList.Images.SetKeyName(15, "")
        '
        'PanelVisor
        '
        Me.PanelVisor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelVisor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelVisor.Controls.Add(Me.panelPicInPic)
        Me.PanelVisor.Controls.Add(Me.tinVisor)
        Me.PanelVisor.Location = New System.Drawing.Point(52, 28)
        Me.PanelVisor.Name = "PanelVisor"
        Me.PanelVisor.Size = New System.Drawing.Size(534, 406)
        Me.PanelVisor.TabIndex = 7
        '
        'panelPicInPic
        '
        Me.panelPicInPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPicInPic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPicInPic.Controls.Add(Me.tinVisorPequenio)
        Me.panelPicInPic.Location = New System.Drawing.Point(342, 4)
        Me.panelPicInPic.Name = "panelPicInPic"
        Me.panelPicInPic.Size = New System.Drawing.Size(184, 164)
        Me.panelPicInPic.TabIndex = 3
        '
        'tinVisorPequenio
        '
        Me.tinVisorPequenio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tinVisorPequenio.Enabled = True
        Me.tinVisorPequenio.Location = New System.Drawing.Point(0, 0)
        Me.tinVisorPequenio.Name = "tinVisorPequenio"
        Me.tinVisorPequenio.OcxState = CType(resources.GetObject("tinVisorPequenio.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tinVisorPequenio.Size = New System.Drawing.Size(182, 162)
        Me.tinVisorPequenio.TabIndex = 2
        '
        'tinVisor
        '
        Me.tinVisor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tinVisor.Enabled = True
        Me.tinVisor.Location = New System.Drawing.Point(0, 0)
        Me.tinVisor.Name = "tinVisor"
        Me.tinVisor.OcxState = CType(resources.GetObject("tinVisor.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tinVisor.Size = New System.Drawing.Size(530, 402)
        Me.tinVisor.TabIndex = 1
        '
        'LEscalaElevacion
        '
        Me.LEscalaElevacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LEscalaElevacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEscalaElevacion.Location = New System.Drawing.Point(4, 416)
        Me.LEscalaElevacion.Name = "LEscalaElevacion"
        Me.LEscalaElevacion.Size = New System.Drawing.Size(53, 16)
        Me.LEscalaElevacion.TabIndex = 4
        Me.LEscalaElevacion.Text = "1:1"
        '
        'ElevationScale
        '
        Me.ElevationScale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ElevationScale.Location = New System.Drawing.Point(-1, 28)
        Me.ElevationScale.Maximum = 100
        Me.ElevationScale.Name = "ElevationScale"
        Me.ElevationScale.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ElevationScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ElevationScale.Size = New System.Drawing.Size(56, 385)
        Me.ElevationScale.TabIndex = 3
        Me.ElevationScale.Value = 10
        '
        'BarraEstado
        '
        Me.BarraEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LProgreso, Me.PorcentajeOperacion})
        Me.BarraEstado.Location = New System.Drawing.Point(0, 438)
        Me.BarraEstado.Name = "BarraEstado"
        Me.BarraEstado.Size = New System.Drawing.Size(590, 25)
        Me.BarraEstado.TabIndex = 4
        Me.BarraEstado.Text = "StatusStrip1"
        '
        'LProgreso
        '
        Me.LProgreso.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LProgreso.Name = "LProgreso"
        Me.LProgreso.Size = New System.Drawing.Size(373, 20)
        Me.LProgreso.Spring = True
        '
        'PorcentajeOperacion
        '
        Me.PorcentajeOperacion.Name = "PorcentajeOperacion"
        Me.PorcentajeOperacion.Size = New System.Drawing.Size(200, 19)
        '
        'F3DVisor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 463)
        Me.Controls.Add(Me.PanelContenedor)
        Me.Controls.Add(Me.BarraEstado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "F3DVisor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " 3D Visor"
        Me.TopMost = True
        Me.PanelContenedor.ResumeLayout(False)
        Me.PanelContenedor.PerformLayout()
        Me.PanelVisor.ResumeLayout(False)
        Me.panelPicInPic.ResumeLayout(False)
        CType(Me.tinVisorPequenio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tinVisor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ElevationScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraEstado.ResumeLayout(False)
        Me.BarraEstado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMenuPicInPic As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuSuperUserView As System.Windows.Forms.MenuItem
    Friend WithEvents MenuParticipatorView As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBlimpView As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHidePip As System.Windows.Forms.MenuItem
    Friend WithEvents PanelContenedor As System.Windows.Forms.Panel
    Friend WithEvents LEscalaElevacion As System.Windows.Forms.Label
    Friend WithEvents ElevationScale As System.Windows.Forms.TrackBar
    Friend WithEvents PanelVisor As System.Windows.Forms.Panel
    Friend WithEvents panelPicInPic As System.Windows.Forms.Panel
    Friend WithEvents tinVisorPequenio As AxTKTINVUCLib.Axtktinvuc
    Friend WithEvents tinVisor As AxTKTINVUCLib.Axtktinvuc
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BarraHerramientas As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents BarraEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents LProgreso As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PorcentajeOperacion As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Super As System.Windows.Forms.ToolBarButton
    Friend WithEvents Participator As System.Windows.Forms.ToolBarButton
    Friend WithEvents Blimp As System.Windows.Forms.ToolBarButton
    Friend WithEvents Picinpic As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Rotar As System.Windows.Forms.ToolBarButton
    Friend WithEvents Pan As System.Windows.Forms.ToolBarButton
    Friend WithEvents ZoomIn As System.Windows.Forms.ToolBarButton
    Friend WithEvents ZoomOut As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Compass As System.Windows.Forms.ToolBarButton
    Friend WithEvents Token As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Guardar As System.Windows.Forms.ToolBarButton
    Friend WithEvents Rotate As System.Windows.Forms.ToolBarButton
    Friend WithEvents Save As System.Windows.Forms.ToolBarButton
End Class
