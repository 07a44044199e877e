' Declares part of a Windows Forms dialog class: a Dispose override that releases the designer
' component container, the grid columns and controls it exposes with events, and private fields
' that hold the form's state, such as CApoyo objects, a list position, two Graphics surfaces and a
' DataRow.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports MapWinGIS
Imports MapWinInterfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' components stays Nothing when the designer created no components, and the container
            ' is only released on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles clauses attach to these columns and controls.
    ''' </summary>
    Friend WithEvents AlfaDerivacionEspecial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAnteriorEspecial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NPosteriorEspecial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDerivacionEspecial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nivel As NumericUpDownColumn
    Friend WithEvents CrucetaEspecial As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CBAlturaApoyoElegido As System.Windows.Forms.ComboBox
    Friend WithEvents BIrSiguiente As System.Windows.Forms.Button
    Friend WithEvents BIrAnterior As System.Windows.Forms.Button
    Friend WithEvents CBCumplirAngProteccion As System.Windows.Forms.CheckBox

    Private apoyoClonado As CApoyo
    Private apoyoSig As CApoyo
    Private posApoyo As Integer 'Para saber en qué posición del 'Listado' me encuentro
    Private imgApoyoPerfil As Graphics
    Private imgApoyoPlanta As Graphics
    Private dgvSeleccionado As Integer
    Private maxPuntoCableApoyoSiguiente As Integer
    Private apoyoSeleccionadoInicialDR As DataRow
    Private FuncionAntigua As String
    Private hayquerecalcularcantones As Boolean

End Class
