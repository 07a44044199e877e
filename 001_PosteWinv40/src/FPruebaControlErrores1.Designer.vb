<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPruebaControlErrores1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPruebaControlErrores1))
        Me.ContenedorApoyosVanos = New System.Windows.Forms.SplitContainer()
        Me.InformeApoyos = New System.Windows.Forms.RichTextBox()
        Me.InformeVanos = New System.Windows.Forms.RichTextBox()
        Me.ContenedorGlobal = New System.Windows.Forms.SplitContainer()
        Me.InformeConclusion = New System.Windows.Forms.RichTextBox()
        CType(Me.ContenedorApoyosVanos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContenedorApoyosVanos.Panel1.SuspendLayout()
        Me.ContenedorApoyosVanos.Panel2.SuspendLayout()
        Me.ContenedorApoyosVanos.SuspendLayout()
        CType(Me.ContenedorGlobal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContenedorGlobal.Panel1.SuspendLayout()
        Me.ContenedorGlobal.Panel2.SuspendLayout()
        Me.ContenedorGlobal.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContenedorApoyosVanos
        '
        Me.ContenedorApoyosVanos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContenedorApoyosVanos.Location = New System.Drawing.Point(0, 0)
        Me.ContenedorApoyosVanos.Margin = New System.Windows.Forms.Padding(4)
        Me.ContenedorApoyosVanos.Name = "ContenedorApoyosVanos"
        '
        'ContenedorApoyosVanos.Panel1
        '
        Me.ContenedorApoyosVanos.Panel1.Controls.Add(Me.InformeApoyos)
        '
        'ContenedorApoyosVanos.Panel2
        '
        Me.ContenedorApoyosVanos.Panel2.Controls.Add(Me.InformeVanos)
        Me.ContenedorApoyosVanos.Size = New System.Drawing.Size(845, 455)
        Me.ContenedorApoyosVanos.SplitterDistance = 421
        Me.ContenedorApoyosVanos.SplitterWidth = 5
        Me.ContenedorApoyosVanos.TabIndex = 0
        '
        'InformeApoyos
        '
        Me.InformeApoyos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InformeApoyos.Location = New System.Drawing.Point(0, 0)
        Me.InformeApoyos.Margin = New System.Windows.Forms.Padding(4)
        Me.InformeApoyos.Name = "InformeApoyos"
        Me.InformeApoyos.Size = New System.Drawing.Size(421, 455)
        Me.InformeApoyos.TabIndex = 0
        Me.InformeApoyos.Text = ""
        '
        'InformeVanos
        '
        Me.InformeVanos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InformeVanos.Location = New System.Drawing.Point(0, 0)
        Me.InformeVanos.Margin = New System.Windows.Forms.Padding(4)
        Me.InformeVanos.Name = "InformeVanos"
        Me.InformeVanos.Size = New System.Drawing.Size(419, 455)
        Me.InformeVanos.TabIndex = 1
        Me.InformeVanos.Text = ""
        '
        'ContenedorGlobal
        '
        Me.ContenedorGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContenedorGlobal.Location = New System.Drawing.Point(0, 0)
        Me.ContenedorGlobal.Margin = New System.Windows.Forms.Padding(4)
        Me.ContenedorGlobal.Name = "ContenedorGlobal"
        Me.ContenedorGlobal.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ContenedorGlobal.Panel1
        '
        Me.ContenedorGlobal.Panel1.Controls.Add(Me.ContenedorApoyosVanos)
        Me.ContenedorGlobal.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'ContenedorGlobal.Panel2
        '
        Me.ContenedorGlobal.Panel2.Controls.Add(Me.InformeConclusion)
        Me.ContenedorGlobal.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ContenedorGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ContenedorGlobal.Size = New System.Drawing.Size(845, 559)
        Me.ContenedorGlobal.SplitterDistance = 455
        Me.ContenedorGlobal.SplitterWidth = 5
        Me.ContenedorGlobal.TabIndex = 0
        '
        'InformeConclusion
        '
        Me.InformeConclusion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InformeConclusion.Location = New System.Drawing.Point(0, 0)
        Me.InformeConclusion.Margin = New System.Windows.Forms.Padding(4)
        Me.InformeConclusion.Name = "InformeConclusion"
        Me.InformeConclusion.Size = New System.Drawing.Size(845, 99)
        Me.InformeConclusion.TabIndex = 0
        Me.InformeConclusion.Text = ""
        '
        'FPruebaControlErrores1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 559)
        Me.Controls.Add(Me.ContenedorGlobal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FPruebaControlErrores1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control errores apoyos / catenarias"
        Me.ContenedorApoyosVanos.Panel1.ResumeLayout(False)
        Me.ContenedorApoyosVanos.Panel2.ResumeLayout(False)
        CType(Me.ContenedorApoyosVanos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContenedorApoyosVanos.ResumeLayout(False)
        Me.ContenedorGlobal.Panel1.ResumeLayout(False)
        Me.ContenedorGlobal.Panel2.ResumeLayout(False)
        CType(Me.ContenedorGlobal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContenedorGlobal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContenedorApoyosVanos As SplitContainer
    Friend WithEvents InformeApoyos As RichTextBox
    Friend WithEvents InformeVanos As RichTextBox
    Friend WithEvents ContenedorGlobal As SplitContainer
    Friend WithEvents InformeConclusion As RichTextBox
End Class
