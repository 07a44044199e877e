<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarCruzamiento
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

    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents LDistMinHor As System.Windows.Forms.Label
    Friend WithEvents LDistMinVert As System.Windows.Forms.Label
    Friend WithEvents LAnchuraCarretera As System.Windows.Forms.Label
    Friend WithEvents LDenominacion As System.Windows.Forms.Label
    Friend WithEvents LTipoCruzamiento As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCarretera As System.Windows.Forms.TextBox
    Friend WithEvents TBDenominacion As System.Windows.Forms.TextBox
    Friend WithEvents TBdistMinVert As System.Windows.Forms.TextBox
    Friend WithEvents TBDistMinHor As System.Windows.Forms.TextBox
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents CBAnchuraCarretera As System.Windows.Forms.CheckBox
    Friend WithEvents CBTiposCruzamiento As System.Windows.Forms.ComboBox
    Friend WithEvents TBDistOrigen As System.Windows.Forms.TextBox
    Friend WithEvents LDistanciaPuntoOrigen As System.Windows.Forms.Label
    Friend WithEvents PanelContenidoDer As System.Windows.Forms.Panel
    Friend WithEvents NavegadorBorder1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents LNumeroNodosBorder1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeroBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRetrocederBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrANodoBorder1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAvanzarBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DSBorder1 As System.Data.DataSet
    Friend WithEvents TablaNodos1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents BSNodos1 As System.Windows.Forms.BindingSource
    Friend WithEvents DGVBorder2 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVBorder1 As System.Windows.Forms.DataGridView
    Friend WithEvents BEliminarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DSBorder2 As System.Data.DataSet
    Friend WithEvents TablaNodos2 As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents BSNodos2 As System.Windows.Forms.BindingSource
    Friend WithEvents NavegadorBorder2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents LNumeroNodosBorder2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeroBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRetrocederBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrANodoBorder2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAvanzarBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInsertarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAgregarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSeleccionarPolilinea1 As System.Windows.Forms.Button
    Friend WithEvents BSeleccionarPolilinea2 As System.Windows.Forms.Button
    Friend WithEvents BLineas As System.Windows.Forms.Button
    Friend WithEvents BCirculoIzq As System.Windows.Forms.Button
    Friend WithEvents BCirculoDer As System.Windows.Forms.Button
    Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
    Friend WithEvents XDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RBLinea As System.Windows.Forms.RadioButton
    Friend WithEvents RBCirculoDer As System.Windows.Forms.RadioButton
    Friend WithEvents RBCirculoIzq As System.Windows.Forms.RadioButton
    Friend WithEvents LSeleccionar As System.Windows.Forms.Label
    Friend WithEvents RBSeleccionar As System.Windows.Forms.RadioButton
    Friend WithEvents LManual As System.Windows.Forms.Label
    Friend WithEvents RBManual As System.Windows.Forms.RadioButton
    Friend WithEvents GBModo As System.Windows.Forms.GroupBox
    Friend WithEvents PanelCamposComunes As System.Windows.Forms.Panel
    Friend WithEvents PanelCarretera As System.Windows.Forms.Panel
    Friend WithEvents PanelFerroNoElectrificado As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraFerroNOElectificado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroNOElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraFerroNOElectrificado As System.Windows.Forms.CheckBox
    Friend WithEvents PanelEdificio As System.Windows.Forms.Panel
    Friend WithEvents CBEsCubiertaAccesibleEdificio As System.Windows.Forms.CheckBox
    Friend WithEvents LAnchuraEdificio As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraEdificioEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMaximaBajoLineaEdificio As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaximaBajoLineaEdificio As System.Windows.Forms.TextBox
    Friend WithEvents PanelRio As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraRio As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraRio As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraRio As System.Windows.Forms.CheckBox
    Friend WithEvents PanelDistanciasMinimas As System.Windows.Forms.Panel
    Friend WithEvents PanelCanada As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraCanada As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCanada As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraCanada As System.Windows.Forms.CheckBox
    Friend WithEvents LDGVBorder2 As System.Windows.Forms.Label
    Friend WithEvents LDGVBorder1 As System.Windows.Forms.Label
    Friend WithEvents PanelFerroElectrificado As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraFerroElectrificado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraFerroElectrificado As System.Windows.Forms.CheckBox
    Friend WithEvents LAlturaMaxFerroElectrificado As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxFerroElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents PanelLinTelecomunicacion As System.Windows.Forms.Panel
    Friend WithEvents LAlturaMaxLinTelecomunicacion As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxLinTelecomunicacion As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinLinTelecomunicacion As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinLinTelecomunicacion As System.Windows.Forms.TextBox
    Friend WithEvents PanelTelefericos As System.Windows.Forms.Panel
    Friend WithEvents LAlturaMaxTeleferico As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxTeleferico As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinTeleferico As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinTeleferico As System.Windows.Forms.TextBox
    Friend WithEvents PanelContenidoDerCruzGen As System.Windows.Forms.Panel
    Friend WithEvents TBPrimerPuntoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents TBSegundoPuntoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents BSegundoPuntoCruzGen As System.Windows.Forms.Button
    Friend WithEvents BPrimerPuntoCruzGen As System.Windows.Forms.Button
    Friend WithEvents PBImagenCruzamiento As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelCruzGenerico As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraCruzGen As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraEnTrazadoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents PanelLinElectricas As System.Windows.Forms.Panel
    Friend WithEvents TBDistMinVertHiloTierraLinElecMayLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinVertHiloTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents TBSeparacionEjeCableTierraLinElect As System.Windows.Forms.TextBox
    Friend WithEvents DUDNumeroCablesTierraLinElect As System.Windows.Forms.DomainUpDown
    Friend WithEvents LSeparacionEjeCableTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents LNumeroCablesTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents LTipoCableLineaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents CBTipoCableLineaExistenteLinElect As System.Windows.Forms.ComboBox
    Friend WithEvents TBAlturaMaximaExistenteLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinimaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents LAlturaMaximaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents TBMaximaSepconductorEjeApoyoLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LMaxSepCondEjeApoyoLinElect As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinimaExistLinElect As System.Windows.Forms.TextBox
    Friend WithEvents TBAnchuraCarreteraEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraCruzamientoEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraRioEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraRioEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroElectrificadoEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraFerroElectrificadoEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCanadaEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraCanadaEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroNOElectrificadoEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraFerroNOElectrificadoEnTrazado As System.Windows.Forms.Label

    Private IDCruzNuevo As Integer
    Private dataTableEntidadSeleccionadaEnPlanta As DataTable
    Private longitudPlanta As Double
    Private listaDenominacion As List(Of String)
    Private Lanchura As Label

    Private TBAnchuraCruz As TextBox
    Private TBAnchuraCruzEnTrazado As TextBox
    Private CBAnchura As CheckBox

    Private rbActivado As RadioButton

    Private DGVBorderActual As DataGridView

    Friend WithEvents BCopiarDeOtro As System.Windows.Forms.Button
End Class
