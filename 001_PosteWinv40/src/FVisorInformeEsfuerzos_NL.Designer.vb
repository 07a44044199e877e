<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeEsfuerzos_NL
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeEsfuerzos_NL))
        Me.navegadorWeb = New Gecko.GeckoWebBrowser()
        Me.navigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dataSet = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.NavigatorTextoIrA = New System.Windows.Forms.ToolStripLabel()
        Me.NavigatorIrAlPrimero = New System.Windows.Forms.ToolStripButton()
        Me.NavigatorIrAnterior = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NavigatorIrA = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NavigatorIrSiguiente = New System.Windows.Forms.ToolStripButton()
        Me.NavigatorIrAUltimo = New System.Windows.Forms.ToolStripButton()
        Me.panelNavegador = New System.Windows.Forms.Panel()
        Me.Contenedor = New System.Windows.Forms.Panel()
        Me.GeckoWebBrowserPrint = New Gecko.GeckoWebBrowser()
        CType(Me.navigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navigator.SuspendLayout()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelNavegador.SuspendLayout()
        Me.Contenedor.SuspendLayout()
        Me.SuspendLayout()
        '
        'navegadorWeb
        '
        Me.navegadorWeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.navegadorWeb.Location = New System.Drawing.Point(0, 35)
        Me.navegadorWeb.Name = "navegadorWeb"
        Me.navegadorWeb.Size = New System.Drawing.Size(673, 372)
        Me.navegadorWeb.TabIndex = 1
        Me.navegadorWeb.UseHttpActivityObserver = False
        '
        'navigator
        '
        Me.navigator.AddNewItem = Nothing
        Me.navigator.BindingSource = Me.bindingSource
        Me.navigator.CountItem = Me.NavigatorTextoIrA
        Me.navigator.DeleteItem = Nothing
        Me.navigator.Dock = System.Windows.Forms.DockStyle.None
        Me.navigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NavigatorIrAlPrimero, Me.NavigatorIrAnterior, Me.BindingNavigatorSeparator, Me.NavigatorIrA, Me.NavigatorTextoIrA, Me.BindingNavigatorSeparator1, Me.NavigatorIrSiguiente, Me.NavigatorIrAUltimo})
        Me.navigator.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.navigator.Location = New System.Drawing.Point(206, 5)
        Me.navigator.MoveFirstItem = Me.NavigatorIrAlPrimero
        Me.navigator.MoveLastItem = Me.NavigatorIrAUltimo
        Me.navigator.MoveNextItem = Me.NavigatorIrSiguiente
        Me.navigator.MovePreviousItem = Me.NavigatorIrAnterior
        Me.navigator.Name = "navigator"
        Me.navigator.PositionItem = Me.NavigatorIrA
        Me.navigator.Size = New System.Drawing.Size(205, 27)
        Me.navigator.TabIndex = 2
        Me.navigator.Text = "BindingNavigator1"
        '
        'bindingSource
        '
        Me.bindingSource.DataSource = Me.dataSet
        Me.bindingSource.DataMember = "Table1"
        '
        'dataSet
        '
        Me.dataSet.DataSetName = "dataSet"
        Me.dataSet.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.TableName = "Table1"
        '
        'NavigatorTextoIrA
        '
        Me.NavigatorTextoIrA.Name = "NavigatorTextoIrA"
        Me.NavigatorTextoIrA.Size = New System.Drawing.Size(48, 20)
        Me.NavigatorTextoIrA.Text = "de {0}"
        Me.NavigatorTextoIrA.ToolTipText = "Número total de apoyos"
        '
        'NavigatorIrAlPrimero
        '
        Me.NavigatorIrAlPrimero.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavigatorIrAlPrimero.Image = CType(resources.GetObject("NavigatorIrAlPrimero.Image"), System.Drawing.Image)
        Me.NavigatorIrAlPrimero.Name = "NavigatorIrAlPrimero"
        Me.NavigatorIrAlPrimero.RightToLeftAutoMirrorImage = True
        Me.NavigatorIrAlPrimero.Size = New System.Drawing.Size(23, 20)
        Me.NavigatorIrAlPrimero.Text = "Ir a primer apoyo"
        '
        'NavigatorIrAnterior
        '
        Me.NavigatorIrAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavigatorIrAnterior.Image = CType(resources.GetObject("NavigatorIrAnterior.Image"), System.Drawing.Image)
        Me.NavigatorIrAnterior.Name = "NavigatorIrAnterior"
        Me.NavigatorIrAnterior.RightToLeftAutoMirrorImage = True
        Me.NavigatorIrAnterior.Size = New System.Drawing.Size(23, 20)
        Me.NavigatorIrAnterior.Text = "Ir a anterior"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 23)
        '
        'NavigatorIrA
        '
        Me.NavigatorIrA.AccessibleName = "Posición"
        Me.NavigatorIrA.AutoSize = False
        Me.NavigatorIrA.Name = "NavigatorIrA"
        Me.NavigatorIrA.Size = New System.Drawing.Size(50, 27)
        Me.NavigatorIrA.Text = "0"
        Me.NavigatorIrA.ToolTipText = "Posición actual"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'NavigatorIrSiguiente
        '
        Me.NavigatorIrSiguiente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavigatorIrSiguiente.Image = CType(resources.GetObject("NavigatorIrSiguiente.Image"), System.Drawing.Image)
        Me.NavigatorIrSiguiente.Name = "NavigatorIrSiguiente"
        Me.NavigatorIrSiguiente.RightToLeftAutoMirrorImage = True
        Me.NavigatorIrSiguiente.Size = New System.Drawing.Size(23, 20)
        Me.NavigatorIrSiguiente.Text = "Ir a siguiente"
        '
        'NavigatorIrAUltimo
        '
        Me.NavigatorIrAUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavigatorIrAUltimo.Image = CType(resources.GetObject("NavigatorIrAUltimo.Image"), System.Drawing.Image)
        Me.NavigatorIrAUltimo.Name = "NavigatorIrAUltimo"
        Me.NavigatorIrAUltimo.RightToLeftAutoMirrorImage = True
        Me.NavigatorIrAUltimo.Size = New System.Drawing.Size(23, 20)
        Me.NavigatorIrAUltimo.Text = "Ir a último apoyo"
        '
        'panelNavegador
        '
        Me.panelNavegador.BackColor = System.Drawing.SystemColors.Control
        Me.panelNavegador.Controls.Add(Me.navigator)
        Me.panelNavegador.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelNavegador.Location = New System.Drawing.Point(0, 0)
        Me.panelNavegador.Margin = New System.Windows.Forms.Padding(4)
        Me.panelNavegador.Name = "panelNavegador"
        Me.panelNavegador.Size = New System.Drawing.Size(673, 35)
        Me.panelNavegador.TabIndex = 4
        '
        'Contenedor
        '
        Me.Contenedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Contenedor.Controls.Add(Me.panelNavegador)
        Me.Contenedor.Controls.Add(Me.navegadorWeb)
        Me.Contenedor.Controls.Add(Me.GeckoWebBrowserPrint)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.Size = New System.Drawing.Size(677, 410)
        Me.Contenedor.TabIndex = 5
        '
        'GeckoWebBrowserPrint
        '
        Me.GeckoWebBrowserPrint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeckoWebBrowserPrint.Location = New System.Drawing.Point(0, -2)
        Me.GeckoWebBrowserPrint.Name = "GeckoWebBrowserPrint"
        Me.GeckoWebBrowserPrint.Size = New System.Drawing.Size(673, 411)
        Me.GeckoWebBrowserPrint.TabIndex = 5
        Me.GeckoWebBrowserPrint.UseHttpActivityObserver = False
        Me.GeckoWebBrowserPrint.Visible = False
        '
        'FVisorInformeEsfuerzos_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 410)
        Me.Controls.Add(Me.Contenedor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 350)
        Me.Name = "FVisorInformeEsfuerzos_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Esfuerzos"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.navigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navigator.ResumeLayout(False)
        Me.navigator.PerformLayout()
        CType(Me.bindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelNavegador.ResumeLayout(False)
        Me.panelNavegador.PerformLayout()
        Me.Contenedor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents navegadorWeb As Gecko.GeckoWebBrowser
    Friend WithEvents navigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents NavigatorTextoIrA As System.Windows.Forms.ToolStripLabel
    Friend WithEvents NavigatorIrAlPrimero As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavigatorIrAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavigatorIrA As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavigatorIrSiguiente As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavigatorIrAUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents bindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dataSet As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents panelNavegador As System.Windows.Forms.Panel
    Friend WithEvents Contenedor As System.Windows.Forms.Panel
    Friend WithEvents GeckoWebBrowserPrint As Gecko.GeckoWebBrowser
End Class
