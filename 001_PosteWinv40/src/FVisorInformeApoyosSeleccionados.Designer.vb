<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeApoyosSeleccionados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeApoyosSeleccionados))
        Me.VisorCrystalReport = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'VisorCrystalReport
        '
        Me.VisorCrystalReport.ActiveViewIndex = -1
        Me.VisorCrystalReport.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.VisorCrystalReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VisorCrystalReport.CausesValidation = False
        Me.VisorCrystalReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.VisorCrystalReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VisorCrystalReport.EnableDrillDown = False
        Me.VisorCrystalReport.Location = New System.Drawing.Point(0, 0)
        Me.VisorCrystalReport.Name = "VisorCrystalReport"
        Me.VisorCrystalReport.ReuseParameterValuesOnRefresh = True
        Me.VisorCrystalReport.ShowCloseButton = False
        Me.VisorCrystalReport.ShowGroupTreeButton = False
        Me.VisorCrystalReport.ShowParameterPanelButton = False
        Me.VisorCrystalReport.Size = New System.Drawing.Size(682, 405)
        Me.VisorCrystalReport.TabIndex = 0
        Me.VisorCrystalReport.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'FVisorInformeApoyosSeleccionados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 405)
        Me.Controls.Add(Me.VisorCrystalReport)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FVisorInformeApoyosSeleccionados"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisorCrystalReport As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
