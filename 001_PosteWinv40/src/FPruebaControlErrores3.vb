' Builds a text report for one support, listing groups of breaks and showing it in a rich text
' box. Show stores the support and the list of groups, then fills the text before the form
' appears. Each break line gives the 1-based position of its cable point within the support's
' point vector and the type of span it belongs to.
Option Compare Text
Public Class FPruebaControlErrores3

    Dim listaRoturas As List(Of List(Of MClases_Genericas_NL.RoturaAjuste))
    Dim apoyo As MClases_Genericas.CApoyo

    Public Overloads Sub Show(ByRef apoyo As MClases_Genericas.CApoyo, ByRef listaRoturas As List(Of List(Of MClases_Genericas_NL.RoturaAjuste)))
        Me.apoyo = apoyo
        Me.listaRoturas = listaRoturas
        Me.Cargar()
        MyBase.Show()
    End Sub

    Private Sub Cargar()
        Dim texto As String = "APOYO: " & Me.apoyo.GetDenominacion & vbNewLine
        ' If the list is Nothing, the text holds only the support header line.
        If Not Me.listaRoturas Is Nothing Then
            Dim cont As Integer = 1
            For Each lista As List(Of MClases_Genericas_NL.RoturaAjuste) In Me.listaRoturas
                texto &= cont & "º Rotura" & vbNewLine
                For Each rotura As MClases_Genericas_NL.RoturaAjuste In lista
                    ' The position is found by object identity, so the third point in the vector
                    ' gives 3, and a point that is not in the vector gives -1.
                    texto &= GetPosicionPuntoCable(rotura.puntoCable)
                    texto &= " " & GetTipoVano(rotura.tipoVano)
                    texto &= vbNewLine
                Next
                texto &= "*******************" & vbNewLine
                cont += 1
            Next
        End If
        Me.RTBstr.Text = texto
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object that the caller joins into the text
    ''' with &amp;.
    ''' </summary>
    Private Function GetPosicionPuntoCable(ByRef puntoCable As MClases_Genericas.CPuntoCable)
        Dim cont As Integer = 1

        For Each pCable As MClases_Genericas.CPuntoCable In Me.apoyo.GetVectorPuntosCable
            If pCable Is puntoCable Then
                Return cont
            End If
            cont = cont + 1
        Next

        Return -1
    End Function

    Private Function GetTipoVano(ByRef tipoVano As MClases_Genericas_NL.ETiposVanosPuntosCables) As String

        Select Case tipoVano
            Case MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR
                Return "Vano Anterior"
            Case MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR
                Return "Vano Posterior"
            Case MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_DERIVACION
                Return "Vano Derivación"
        End Select

        ' Any value outside the three cases above gives this text.
        Return "Ningún vano"
    End Function

End Class
