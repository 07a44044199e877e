' Declares the designer-managed half of a Windows Forms dialog for a selected conductor's
' properties. It holds grouped labels and text boxes for per-conductor zone values, two insulator
' combo boxes each paired with a button, and a cable-count box. It also holds a CConductorEnLinea
' reference and integer snapshot fields that the rest of the partial class shares. Dispose
' releases the designer container before the base form.
Imports MClases_Genericas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FPropiedadesConductorSeleccionado
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True;
            ' during finalization, managed objects are left alone.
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
    ''' Each zone and conductor pairs a text box with two labels, one of them named with a trailing
    ''' underscore. WithEvents lets Handles clauses on these fields bind their events.
    ''' </summary>
    Friend WithEvents LZonaBCond5_ As System.Windows.Forms.Label
    Friend WithEvents TBZonaBCond5 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaBCond5 As System.Windows.Forms.Label
    Friend WithEvents GBZonaCCond5 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaCCond5_ As System.Windows.Forms.Label
    Friend WithEvents TBZonaCCond5 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaCCond5 As System.Windows.Forms.Label
    Friend WithEvents GBZonaCCond4 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaCCond4_ As System.Windows.Forms.Label
    Friend WithEvents LZonaCCond4 As System.Windows.Forms.Label
    Friend WithEvents TBZonaCCond4 As System.Windows.Forms.TextBox
    Friend WithEvents GBZonaCCond3 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaCCond3_ As System.Windows.Forms.Label
    Friend WithEvents LZonaCCond3 As System.Windows.Forms.Label
    Friend WithEvents TBZonaCCond3 As System.Windows.Forms.TextBox
    Friend WithEvents GBZonaCCond2 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaCCond2_ As System.Windows.Forms.Label
    Friend WithEvents LZonaCCond2 As System.Windows.Forms.Label
    Friend WithEvents TBZonaCCond2 As System.Windows.Forms.TextBox
    Friend WithEvents GBZonaUCond5 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaUCond5_ As System.Windows.Forms.Label
    Friend WithEvents TBZonaUcond5 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaUCond5 As System.Windows.Forms.Label
    Friend WithEvents GBZonaUCond4 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaUCond4_ As System.Windows.Forms.Label
    Friend WithEvents LZonaUCond4 As System.Windows.Forms.Label
    Friend WithEvents TBZonaUcond4 As System.Windows.Forms.TextBox
    Friend WithEvents GBZonaUCond3 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaUCond3_ As System.Windows.Forms.Label
    Friend WithEvents LZonaUCond3 As System.Windows.Forms.Label
    Friend WithEvents TBZonaUcond3 As System.Windows.Forms.TextBox
    Friend WithEvents GBZonaUCond2 As System.Windows.Forms.GroupBox
    Friend WithEvents LZonaUCond2_ As System.Windows.Forms.Label
    Friend WithEvents LZonaUCond2 As System.Windows.Forms.Label
    Friend WithEvents TBZonaUcond2 As System.Windows.Forms.TextBox
    Friend WithEvents LAisladorSuspension As System.Windows.Forms.Label
    Friend WithEvents CBAisladoresSuspension As System.Windows.Forms.ComboBox
    Friend WithEvents CBAisladoresAmarre As System.Windows.Forms.ComboBox
    Friend WithEvents LAisladorAmarre As System.Windows.Forms.Label
    ''' <summary>
    ''' Each button sits beside the insulator combo box of the same kind.
    ''' </summary>
    Friend WithEvents BAisladorSuspension As Button
    Friend WithEvents BAisladorAmarre As Button
    Friend WithEvents TBNumCablesLinea As System.Windows.Forms.TextBox
    Friend WithEvents LNumCablesLinea As System.Windows.Forms.Label

    ''' <summary>
    ''' Conductor object whose properties this dialog presents.
    ''' </summary>
    Private conductorEnLinea As CConductorEnLinea

    'Variables para la posibilidad de deshacer
    Private funcionCable_OLD As Integer
    ''' <summary>
    ''' These hold earlier integer values so the insulator selections can be put back when the user
    ''' undoes a change.
    ''' </summary>
    Private CBAisladoresAmarre_OLD As Integer
    Private CBAisladoresSuspension_OLD As Integer

End Class
