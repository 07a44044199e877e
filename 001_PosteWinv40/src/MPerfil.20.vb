Partial Module MPerfil
    Partial Friend Class CPerfil

        ''' <summary>
        ''' Height of a cable point over the pole top, where the catenaries end: the cross-arm's Y. On a
        ''' suspension pole the cross-arm stands one insulator higher and the cable hangs that insulator
        ''' below it, so it is Y again.
        ''' </summary>
        Private Function IncrementarAlturaPuntoCable(ByRef apoyo As CApoyo, ByRef puntoCable As CPuntoCable) As Double
            Return puntoCable.GetY()
        End Function

    End Class
End Module
