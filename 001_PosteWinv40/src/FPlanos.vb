' Declares shared state for the FPlanos form: profile and plan models, view bounds, drawing scale,
' which drawing control is selected or under the mouse, and a crossarm held for copying. Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports MPerfil.CPerfil
Imports MPlanta.CPlanta
Imports MPerfil.FuncionesPerfil
Imports MapWinGIS
Imports MClases_Genericas
Imports System.Math
Imports PosteWin_v4._0.CTiposxml
Imports PosteWin_v4._0.FMain
Imports PosteWin_v4._0.FuncionesPlanta


Partial Public Class FPlanos

    Private Perfil As MPerfil.CPerfil
    Private Planta As MPlanta.CPlanta

    ''' <summary>
    ''' Only the plan view keeps top and bottom bounds; the profile view stores left and right only.
    ''' </summary>
    Private leftViewPlanta, leftViewPerfil, rightViewPlanta, rightViewPerfil, topViewPlanta, bottomViewPlanta As Double
    Private escalaPlanos As Double
    Private planoSeleccionado As AxVECAD_OCXLib.AxVecad
    Private controlEncimaRaton As AxVECAD_OCXLib.AxVecad

    Private nodoPerfilDeAnguloIZQTMP As CPunto
    Private cruzSeleccionadoACopiar As CCruzMadre

    ''' <summary>
    ''' The Win32 call shows or hides a window's scroll bar; wBar picks which bar, and bShow nonzero
    ''' shows it.
    ''' </summary>
    Public Declare Function ShowScrollBar Lib "user32" (ByVal hwnd As IntPtr, ByVal wBar As Integer, ByVal bShow As Integer) As Integer

End Class
