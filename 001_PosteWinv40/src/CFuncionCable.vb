Option Explicit On

Namespace [Enum]

    ''' <summary>Función de un cable en la línea (GetIndexFuncionCable): la posición en FUNCION_CABLE.</summary>
    Public Enum CFuncionCable
        Fase = 0
        HiloDeTierra = 1
    End Enum

End Namespace
