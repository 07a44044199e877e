Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeCondCalculo_NL
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeCondCalculo_NL))
        Me.navegadorWeb = New Gecko.GeckoWebBrowser()
        Me.Contenedor = New System.Windows.Forms.Panel()
        Me.GeckoWebBrowserPrint = New Gecko.GeckoWebBrowser()
        Me.Contenedor.SuspendLayout()
        Me.SuspendLayout()
        '
        'navegadorWeb
        '
        Me.navegadorWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navegadorWeb.Location = New System.Drawing.Point(0, 0)
        Me.navegadorWeb.Name = "navegadorWeb"
        Me.navegadorWeb.Size = New System.Drawing.Size(728, 551)
        Me.navegadorWeb.TabIndex = 2
        Me.navegadorWeb.UseHttpActivityObserver = False
        '
        'Contenedor
        '
        Me.Contenedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Contenedor.Controls.Add(Me.navegadorWeb)
        Me.Contenedor.Controls.Add(Me.GeckoWebBrowserPrint)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.Size = New System.Drawing.Size(732, 555)
        Me.Contenedor.TabIndex = 3
        '
        'GeckoWebBrowserPrint
        '
        Me.GeckoWebBrowserPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeckoWebBrowserPrint.Location = New System.Drawing.Point(0, 0)
        Me.GeckoWebBrowserPrint.Name = "GeckoWebBrowserPrint"
        Me.GeckoWebBrowserPrint.Size = New System.Drawing.Size(728, 551)
        Me.GeckoWebBrowserPrint.TabIndex = 3
        Me.GeckoWebBrowserPrint.UseHttpActivityObserver = False
        Me.GeckoWebBrowserPrint.Visible = False
        '
        'FVisorInformeCondCalculo_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 555)
        Me.Controls.Add(Me.Contenedor)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 350)
        Me.Name = "FVisorInformeCondCalculo_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones de cálculo"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Contenedor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents navegadorWeb As Gecko.GeckoWebBrowser
    Friend WithEvents Contenedor As System.Windows.Forms.Panel
    Friend WithEvents GeckoWebBrowserPrint As Gecko.GeckoWebBrowser
End Class
