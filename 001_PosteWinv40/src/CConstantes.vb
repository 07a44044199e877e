Option Explicit On

''' <summary>
''' Índices con nombre que usa la elección de apoyos (MClases_Genericas.3). Sus valores son los que
''' la elección de apoyos del modo NL escribe en cifras.
''' </summary>
Public Class CConstantes

    ''' <summary>Índice del armado del apoyo (GetIndexArmado).</summary>
    Public Enum ENTIDADES_ARMADO
        SUSPENSION = 0
        AL = 1
        SA_SIMPLE = 3
        AMARRE_SIMPLE = 4
        AMARRE = 5
    End Enum

    ''' <summary>Índice del circuito predominante (GetIndexCircuitoPredominante).</summary>
    Public Enum ENTIDADES_CIRCUITO
        SIMPLE = 0
        DOBLE = 1
    End Enum

    ''' <summary>Posición en TIPOS_DE_ALTURA.</summary>
    Public Enum ENTIDADES_TIPO_ALTURA
        Util = 0
        UtilFuste = 1
    End Enum

    ''' <summary>Posición en TIPOS_SUJECION.</summary>
    Public Enum ENTIDADES_TIPO_SUJECION
        MONOPATA = 0
    End Enum

    ''' <summary>Posición en TIPOS_FUNDACION_4_PATAS: las dos primeras se excavan en tronco de pirámide.</summary>
    Public Enum ENTIDADES_TIPO_SUJECION4P
        TroncoPiramidal = 0
        HN41_E23 = 1
    End Enum

    ''' <summary>Criterio de ordenación de los apoyos candidatos; cualquier otro valor ordena por excavación.</summary>
    Public Enum ENTIDADES_OREDEN_CALCULO_APOYO
        PorPeso = 0
        PorOcupacion = 1
    End Enum

End Class
