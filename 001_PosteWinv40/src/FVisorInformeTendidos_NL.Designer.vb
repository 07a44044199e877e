<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeTendidos_NL
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code"
    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeTendidos_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.navegadorWeb = New Gecko.GeckoWebBrowser()
        Me.Contenedor = New System.Windows.Forms.Panel()
        Me.Contenedor.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'navegadorWeb
        '
        Me.navegadorWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navegadorWeb.Location = New System.Drawing.Point(0, 0)
        Me.navegadorWeb.Name = "navegadorWeb"
        Me.navegadorWeb.Size = New System.Drawing.Size(728, 551)
        Me.navegadorWeb.TabIndex = 0
        Me.navegadorWeb.UseHttpActivityObserver = False
        '
        'Contenedor
        '
        Me.Contenedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Contenedor.Controls.Add(Me.navegadorWeb)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.Size = New System.Drawing.Size(732, 555)
        Me.Contenedor.TabIndex = 1
        '
        'FVisorInformeTendidos_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 555)
        Me.Controls.Add(Me.Contenedor)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 350)
        Me.Name = "FVisorInformeTendidos_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Tabla de tendidos"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Contenedor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

    Friend WithEvents navegadorWeb As Gecko.GeckoWebBrowser
    Friend WithEvents Contenedor As System.Windows.Forms.Panel
End Class
