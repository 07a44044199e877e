<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeApoyosSeleccionados_NL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeApoyosSeleccionados_NL))
        Me.navegadorWeb = New Gecko.GeckoWebBrowser()
        Me.SuspendLayout()
        '
        'navegadorWeb
        '
        Me.navegadorWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navegadorWeb.Location = New System.Drawing.Point(0, 0)
        Me.navegadorWeb.Name = "navegadorWeb"
        Me.navegadorWeb.Size = New System.Drawing.Size(732, 555)
        Me.navegadorWeb.TabIndex = 3
        Me.navegadorWeb.UseHttpActivityObserver = False
        '
        'FVisorInformeApoyosSeleccionados_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 555)
        Me.Controls.Add(Me.navegadorWeb)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 350)
        Me.Name = "FVisorInformeApoyosSeleccionados_NL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Apoyos seleccionados"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents navegadorWeb As Gecko.GeckoWebBrowser
End Class
