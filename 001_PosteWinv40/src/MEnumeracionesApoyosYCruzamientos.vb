''' <summary>
''' Índices que usan la edición de apoyos, los listados y las comprobaciones de la línea. Cada valor es la
''' posición del texto correspondiente en las listas de MConfiguracion (FUNCIONES_APOYOS, CIRCUITO_PREDOMINANTE,
''' CRUCETA_PREDOMINANTE, TIPOS_FUNDACION_4_PATAS, ZONAS_COTA) o el parámetro de CApoyo.GetCatenariaIZQ/DER.
''' </summary>
Public Module MEnumeracionesApoyosYCruzamientos

    ''' <summary>
    ''' Función "Suspensión" (FUNCIONES_APOYOS(0)): su altura útil se guarda restando la cadena de suspensión.
    ''' </summary>
    Public Const CRECIENTE As Integer = 0

    ''' <summary>
    ''' Posición de catenaria: -2 es la preferente (el valor por defecto de GetCatenariaIZQ/DER).
    ''' </summary>
    Public Enum Posiciones As Integer
        ApoyoSiguiente = -2
    End Enum

    ''' <summary>
    ''' Circuito "Ninguno de los anteriores" (CIRCUITO_PREDOMINANTE(3)): cabeza definida por el usuario.
    ''' </summary>
    Public Enum ETipoCircuito As Integer
        Armado = 3
    End Enum

    ''' <summary>
    ''' CIRCUITO_PREDOMINANTE: simple y doble circuito.
    ''' </summary>
    Public Enum eCircuitoPredominante As Integer
        Circuito1 = 0
        Circuito2 = 1
    End Enum

    ''' <summary>
    ''' Armados de simple circuito (CRUCETA_PREDOMINANTE): 0 y 5 son los que tienen sentido (niveles 0, 1, 2),
    ''' 4 la bóveda en triángulo.
    ''' </summary>
    Public Enum eTipoArmado As Integer
        TresbolillosVerticales = 0
        En_V_inclinadas = 4
        SinArmado = 5
    End Enum

    ''' <summary>
    ''' TIPOS_FUNDACION_4_PATAS: las dos primeras son de pata prismática (cuadrada), las demás redondas.
    ''' </summary>
    Public Enum eTipoFundacion4p As Integer
        Normal = 0
        EJE_COLUMNA = 1
    End Enum

    ''' <summary>
    ''' ZONAS_COTA: A, B y C (el resto es la zona de usuario).
    ''' </summary>
    Public Enum ENUM_ZONAS_COTA As Integer
        zona_A = 0
        zona_B = 1
        zona_C = 2
    End Enum

    ''' <summary>
    ''' Función del cable en la línea (GetIndexFuncionCable): 0 es conductor, el resto cable de tierra.
    ''' </summary>
    Public Enum ENUM_FUNCIONES_CABLE_COMP As Integer
        CONDUCTOR = 0
    End Enum

End Module
