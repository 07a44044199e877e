Option Compare Text
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FListadoApoyos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no components, and it is only
            ' touched on an explicit Dispose, never from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base Dispose run even if disposing the components
            ' throws, so the form's own handle and controls are still released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents VanoPosteriorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VanoMedioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' As a check-box column, its bound values must convert to Boolean.
    ''' </summary>
    Friend WithEvents CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BResetearCabezas As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level declares a Private field, visible only inside this class.
    ''' </summary>
    Dim celdaFuncionApoyo As ComboBox 'Control combo empleado para elegir la función que desempeña un apoyo en la línea
    ''' <summary>
    ''' Both integers start at 0 until assigned, so 0 cannot tell "not yet set" apart from a real
    ''' first index.
    ''' </summary>
    Dim indexFuncionOTipoNL_OLD, posFilaActual As Integer 'Sirven para detectar cambios en los controles y actuar en consecuencia
    ''' <summary>
    ''' This is Nothing until assigned; drawing on it before then fails.
    ''' </summary>
    Dim imgApoyoPerfil As Graphics
    Dim RBconservar As RadioButton
    ''' <summary>
    ''' All three flags start False. Whatever edits the supports must set them for cantons to be
    ''' recalculated, renumbering to be noticed, or the chosen supports to be reset.
    ''' </summary>
    Dim hayQueResetearApoyosElegidos As Boolean 'Sirve para saber si es necesario calcular cantones tras editar apoyos
    ''' <summary>
    ''' This is Nothing until a table is assigned to it.
    ''' </summary>
    Dim dataTableClonada As DataTable
    ''' <summary>
    ''' Starts False until some code sets it.
    ''' </summary>
    Dim hayAlgunApoyoSeleccionado As Boolean

End Class
