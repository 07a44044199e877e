Option Compare Text
Option Explicit On

Imports MapWinGIS
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPerfil

    'METODOS UTILIZADOS PARA ACTUALIZAR PERFILES CANDIDATOS

    Partial Class CPerfil

        Friend Sub ClonarListadoApoyos(ByRef origen As List(Of CApoyo), ByRef destino As List(Of CApoyo))
            Dim apClon As CApoyo = Nothing
            ' Passing the same list as origen empties both.
            destino.Clear()
            For apI As Integer = 0 To origen.Count - 1
                Dim apOri As CApoyo
                apOri = origen.Item(apI)
                ' Only right spans are copied; left spans are linked to the previous clone, not to
                ' the originals.
                apClon = apOri.ClonarSoloConCatenariaDer(New CApoyo) 'Clonamos el apoyo actual
                'El primer caso se da cuando se agrega un apoyo nuevo y no existe apoyo anterior
                If apI > 0 Then
                    Dim totalCatenaria As Integer = apClon.GetVectorPuntosCable.Count - 1
                    ' Left cable catI takes the previous clone's right span at catI's index in its
                    ' GetVectorAbaniqueo.
                    For catI As Integer = 0 To totalCatenaria
                        'si el apoyo anterior clonado tiene alguna catenaria en cadena
                        apClon.SetCatenariaIZQ(destino.Item(apI - 1).GetCatenariaDER(Array.IndexOf(destino.Item(apI - 1).GetVectorAbaniqueo, catI)), catI)
                    Next
                End If
                destino.Add(apClon)
            Next
        End Sub

    End Class 'Fin de la clase

End Module
