Option Compare Text

Imports MClases_Genericas_NL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FCriteriosCargasEstructuras_NL
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls and shared state of a Windows Forms form in a partial class marked as
    ''' designer-generated. Fifty grid-column fields come in ten groups, numbered 3 to 12, and every
    ''' group has the same order: three combo-box columns, then two text-box columns. Two toolbar
    ''' buttons and two separators follow. The remaining fields hold state that the form's handlers
    ''' share: a first-time flag, calculation parameters, a nested list of loads, two Boolean flags,
    ''' two current positions, two combo-box references and an index. Nothing in this part creates
    ''' any of these objects, so each object field stays Nothing until code assigns it.
    ''' </summary>
    Friend WithEvents Ajuste3TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste3SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste3TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste3Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste3Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each group repeats group 3's five-column layout. Because every column is declared
    ''' WithEvents, assigning a new instance to one of these fields moves any Handles-bound event
    ''' handlers from the old column to the new one.
    ''' </summary>
    Friend WithEvents Ajuste4TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste4SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste4TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Value columns are text-box columns, so they edit their cells as text. Code that needs a
    ''' number from them has to parse the cell value and handle empty or non-numeric input.
    ''' </summary>
    Friend WithEvents Ajuste4Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste4Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste5TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste5SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste5TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste5Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste5Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste6TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste6SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste6TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste6Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste6Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste7TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste7SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste7TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste7Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste7Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Keeping the same five-column order in every group lets any code that works on a group by
    ''' column position apply unchanged to groups 3 through 12. Adding or reordering a column in
    ''' only one group breaks that symmetry.
    ''' </summary>
    Friend WithEvents Ajuste8TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste8SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste8TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste8Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste8Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste9TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste9SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste9TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste9Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste9Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste10TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste10SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste10TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste10Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste10Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Groups 11 and 12 end the numbered sequence. A new group needs five new fields in the same
    ''' order, declared WithEvents like the others.
    ''' </summary>
    Friend WithEvents Ajuste11TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste11SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste11TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste11Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste11Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste12TipoDeCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste12SeAplicaADataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste12TipoDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ajuste12Valor1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ajuste12Valor2CantidadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' These two buttons are declared WithEvents so that Click handlers can bind to them with
    ''' Handles clauses. Replacing either button instance rebinds those handlers to the new button.
    ''' </summary>
    Friend WithEvents BBajarCriterioCarga As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSubirCriterioCarga As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    'VARIABLES DE CONTROL.
    Dim esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Until they are set, Boolean
    ''' fields hold False, Integer fields hold 0 and object fields hold Nothing.
    ''' </summary>
    Dim parametrosDeCalculoNL As CParametrosDeCalculoNL
    ''' <summary>
    ''' Two levels of list: each element of the outer list is itself a List(Of CCargaEstructuraNL).
    ''' As a class field it stays Nothing until assigned, so any read before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim listadoCargasEstructuras As List(Of List(Of CCargaEstructuraNL))
    ''' <summary>
    ''' This plain Boolean has no synchronization. Any code that sets it to True must reset it on
    ''' every exit path, including exceptions, or it stays True for the rest of the form's life.
    ''' </summary>
    Dim eliminandoCargaEstructura As Boolean
    ''' <summary>
    ''' The same rule holds here: a handler that raises this flag around a tab change must clear it
    ''' in a Finally block or equivalent so later events are not misread.
    ''' </summary>
    Dim cambiandoIndexTab As Boolean
    ''' <summary>
    ''' No bound is enforced on these positions. Before indexing a list with one, check it against
    ''' the list's Count: with a value of 3 on a three-item list, valid indexes run 0 to 2 and the
    ''' access throws ArgumentOutOfRangeException.
    ''' </summary>
    Dim posZonaActual As Integer
    Dim posFilaActual As Integer
    ''' <summary>
    ''' These ComboBox fields start as Nothing. Code that reads them has to check first that one has
    ''' been assigned.
    ''' </summary>
    Dim celdaSeAjustan As ComboBox
    ''' <summary>
    ''' Unlike the controls above, these two ComboBox fields lack WithEvents, so their events can
    ''' only be handled through AddHandler. A handler added that way stays attached to the old
    ''' control when the field is reassigned unless RemoveHandler is called first.
    ''' </summary>
    Dim celdaTipoAjuste As ComboBox
    ''' <summary>
    ''' This Integer starts at 0, which is also a valid first index. A value of 0 therefore cannot
    ''' by itself tell an unset state from a real first position. The same holds for posZonaActual
    ''' and posFilaActual.
    ''' </summary>
    Dim indexSeAjustan As Integer

End Class
