<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformePortada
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformePortada))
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
        'FVisorInformePortada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(682, 405)
        Me.Controls.Add(Me.VisorCrystalReport)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FVisorInformePortada"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisorCrystalReport As CrystalDecisions.Windows.Forms.CrystalReportViewer

End Class
