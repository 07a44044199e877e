' Checks a support (apoyo) against a crossing (cruzamiento): whether its clearance circle touches
' the crossing's border polylines, and whether its position along the route falls inside the
' crossing's span. The crossing type decides which borders and which radius are used. A last
' routine raises the plant drawing layers of each crossing type to the front and refreshes the
' view once. The crossing is passed as Object, so its members are resolved late, at run time.
Option Compare Text

Imports System.Math
Imports System.Data.OleDb
Imports PosteWin_v4._0.MConfiguracion

Partial Module MPlanta


    Partial Public Class CPlanta

#Region "Proyección de los cruzamientos de SGBD"

#Region "Proyección de capas SGBD estáticas"

        ''' <summary>
        ''' Result stays False for a missing crossing or a cable car crossing.
        ''' </summary>
        Public Function DetectarColisionApoyoConCruzamiento(ByRef apoyo As CApoyo, ByRef cruzamiento As Object) As Boolean
            'Determina si un apoyo colisiona con el cruzamiento.
            DetectarColisionApoyoConCruzamiento = False
            If cruzamiento IsNot Nothing AndAlso cruzamiento.GetTipoCruzamiento() <> EDTGTipoCruzamiento.cruce_especial_teleferico Then
                Dim tipoCruzamiento = cruzamiento.GetTipoCruzamiento()
                Dim radio_min_vert As Double
                If (tipoCruzamiento = EDTGTipoCruzamiento.LAV OrElse _
                    tipoCruzamiento = EDTGTipoCruzamiento.Puerto_Aeropuerto OrElse _
                    tipoCruzamiento = EDTGTipoCruzamiento.Direccion_CGL OrElse _
                    tipoCruzamiento = EDTGTipoCruzamiento.torre) Then
                    ' The radius grows to 1.5 times the total support height when the crossing's
                    ' minimum is smaller, unless NL mode applies to a country other than Spain.
                    ' For example, a height of 20 gives 30, which replaces a minimum of 25.
                    If (Not General.EsModoNL() OrElse General.GetParametrosDeCalculo.GetCalculosDistanciasNL.GetIdPais() = EIdPais.Espania) AndAlso (cruzamiento.GetDistMinHor() < 1.5 * apoyo.GetAlturaTotal()) Then
                        radio_min_vert = 1.5 * apoyo.GetAlturaTotal()
                    Else
                        radio_min_vert = cruzamiento.GetDistMinHor()
                    End If
                    DetectarColisionApoyoConCruzamiento = DetectarColisionCircunferenciaConPolilinea(apoyo.GetDistanciaOrigen, radio_min_vert, cruzamiento.GetEntidadBorder1.GetListaPuntos())
                    ' Border 2 is only tested when border 1 gave no collision, so either border
                    ' alone is enough.
                    If Not DetectarColisionApoyoConCruzamiento Then
                        DetectarColisionApoyoConCruzamiento = DetectarColisionCircunferenciaConPolilinea(apoyo.GetDistanciaOrigen(), radio_min_vert, cruzamiento.GetEntidadBorder2.GetListaPuntos())
                    End If
                Else
                    If (tipoCruzamiento = EDTGTipoCruzamiento.Rio_arroyo OrElse tipoCruzamiento = EDTGTipoCruzamiento.Autovia OrElse tipoCruzamiento = EDTGTipoCruzamiento.Via_troncal_secundaria) Then

                        'Detectamos si alguna de las capas estáticas colisiona con el apoyo
                        If (cruzamiento.GetDistMinHor <> 0 AndAlso (apoyo.GetAlturaTotal >= (cruzamiento.GetAlturaMinima() - cruzamiento.GetDistMinVert))) Then
                            DetectarColisionApoyoConCruzamiento = DetectarColisionCircunferenciaConPolilinea(apoyo.GetDistanciaOrigen, cruzamiento.GetDistMinHor(), cruzamiento.GetEntidadBorder1.GetListaPuntos())
                        End If
                    Else
                        'Detectamos si alguna de las capas estáticas colisiona con el apoyo
                        If (cruzamiento.GetDistMinHor() <> 0) Then
                            DetectarColisionApoyoConCruzamiento = DetectarColisionCircunferenciaConPolilinea(apoyo.GetDistanciaOrigen, cruzamiento.GetDistMinHor(), cruzamiento.GetEntidadBorder1.GetListaPuntos())
                        End If
                    End If
                End If
            End If
        End Function

        ''' <summary>
        ''' No return type is declared, so the Boolean comes back as Object. Dams (Presa) count here
        ''' although the collision check above treats them as an ordinary type.
        ''' </summary>
        Public Function EstaApoyoComprendidoDentroDeCruzamiento(ByRef apoyo As CApoyo, ByRef cruzamiento As Object)
            If cruzamiento Is Nothing Then Return False
            Dim tipoCruzamiento = cruzamiento.GetTipoCruzamiento
            If tipoCruzamiento = EDTGTipoCruzamiento.LAV OrElse tipoCruzamiento = EDTGTipoCruzamiento.Presa OrElse tipoCruzamiento = EDTGTipoCruzamiento.Puerto_Aeropuerto OrElse tipoCruzamiento = EDTGTipoCruzamiento.Direccion_CGL OrElse tipoCruzamiento = EDTGTipoCruzamiento.torre Then
                ' Both ends are included: an origin of 100 and a width of 20 accept supports from
                ' 100 to 120.
                If apoyo.GetDistanciaOrigen >= cruzamiento.GetDistanciaPuntoOrigen AndAlso apoyo.GetDistanciaOrigen <= (cruzamiento.GetDistanciaPuntoOrigen + cruzamiento.GetAnchuraCruzEnTrazado) Then
                    Return True
                End If
            End If
            Return False
        End Function


#End Region


#End Region

        Friend Sub CruzamientosEnPrimerPlano()

            'Pasamos al primer plano todas las capas
            For Each c As String In TIPOS_CRUZAMIENTOS
                Dim tipoCruzamiento As String
                ' Drops the last six characters (the length of "__ptw_") from each entry to get
                ' the key of the plant layer list.
                tipoCruzamiento = c.Substring(0, c.Length - "__ptw_".Length)
                If General.GetListadoCapasPlanta.ContainsKey(tipoCruzamiento) Then
                    For Each capa As MClases_Genericas.CEntidadBase In General.GetListadoCapasPlanta.Item(tipoCruzamiento)
                        ' A zero offset leaves the entity where it is.
                        GUI.EntityMove(capa.GetID(), 0.0!, 0.0!, 0.0!)
                    Next
                End If
            Next

            ' Redraws once, after every layer has been moved.
            GUI.Update()
        End Sub


    End Class

End Module
