Option Compare Text
''' <summary>
''' Constantes y enumeraciones con nombre que usan los apoyos, los cruzamientos, los planos y los listados.
''' Cada valor es la posición del texto en las listas de MConfiguracion o el código que espera el CAD
''' (colores ACI; alineación de textos: 0-2 abajo, 3-5 en medio, 6-8 arriba, de izquierda a derecha).
''' </summary>
Public Module MConstantes

    ''' <summary>Posición en MConfiguracion.CRUCETA_PREDOMINANTE ("Triple circuito" y "Ninguna" no fijan niveles).</summary>
    Public Enum CRUCETA_PEDOMINANTE
        B_BVBVBV_D = 0
        B_VBBBBB_D = 1
        B_BBBVBB_D = 2
        B_BBBWPB_D = 3
        B_BBBBWP_D = 4
        VB_D = 5
        D = 6
        BBVBBB_D = 7
        BBBWP_D = 8
        BBVBBBA_D = 9
    End Enum

    ''' <summary>Posición en MConfiguracion.SENTIDO_CABLES.</summary>
    Public Enum CRUCETA_PEDOMINANTE_DISENOS
        B_IZQ = 0
        B_DER = 1
    End Enum

    ''' <summary>Nivel de cada punto de cable según la cruceta: de arriba abajo, y el cable de tierra después.</summary>
    Public Class CRUCETA_PEDOMINANTE_NIVELES_CABLES
        Public Const SIN_ELECCION As Integer = -1
        Public Enum B_IZQ
            SUP_L1L2L3
            SUP_L4L5
            INF_L6L7L8
            COM_GUARDA
        End Enum
        Public Enum B_DER
            SUP_L1L2L3
            SUP_L4L5
            INF_L6L7L8
            COM_GUARDA
        End Enum
        Public Enum VB_D
            SUP_L1L2L3
            SUP_L4L5
            INF_L6L7L8
            COM_GUARDA
        End Enum
        Public Enum B_VBBBBB_D
            SUP_L1L2L3
            COM_GUARDA
        End Enum
        Public Enum B_BBBWPB_D
            SUP_L1
            COM_GUARDA
        End Enum
        Public Enum B_BBBVBB_D
            SUP_L1L2L3
            INF_L4L5L6
            COM_GUARDA
        End Enum
        Public Enum B_BBBBWP_D
            SUP_L1L2L3
            INF_L4L5L6
            COM_GUARDA
        End Enum
        Public Enum D
            SUP_L1L4
            MED_L2L5
            INF_L3L6
            COM_GUARDA
        End Enum
        Public Enum BBVBBB_D
            SUP_L1L2L3
            INF_L4L5L6
            COM_GUARDA
        End Enum
        Public Enum BBBWP_D
            SUP_L1L2L3
            COM_GUARDA
        End Enum
        Public Enum BBVBBBA_D
            SUP_L1L2L3
            INF_L4L5L6
            COM_GUARDA
        End Enum
    End Class

    ''' <summary>Posición en MConfiguracion.TIPOS_CRUZAMIENTOS.</summary>
    Public Enum TiposCruzamiento
        LINEA_ELECTRICA_EXISTENTE = 0
        LINEA_TELECOMUNICACION = 1
        VIALES_AUTOPISTA = 2
        SENDAS_CANADAS = 3
        FERROCARRIL_NO_ELECTRIFICADO = 4
        FERROCARRIL_ELECTRIFICADO = 5
        TELEFERICO = 6
        EDIFICIO = 7
        CAUCE_PUBLICO = 8
        GENERICO = 9
    End Enum

    ''' <summary>Los mismos tipos de cruzamiento con los nombres que usa la detección de cruzamientos del SIG.</summary>
    Public Enum TCruzamientos
        ALINEACION = TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE
        CAMINO_EXISTENTE = TiposCruzamiento.LINEA_TELECOMUNICACION
        BORDILLO = TiposCruzamiento.VIALES_AUTOPISTA
        CAMINOS = TiposCruzamiento.SENDAS_CANADAS
        CAMINOS_CON_AVISO = TiposCruzamiento.FERROCARRIL_NO_ELECTRIFICADO
        DESCAMPADO_ESPECIAL_2 = TiposCruzamiento.FERROCARRIL_ELECTRIFICADO
        DESCAMPADO_ESPECIAL = TiposCruzamiento.TELEFERICO
        DENTRO_POBLADO = TiposCruzamiento.EDIFICIO
        DESCAMPADO_ESPECIAL_2_CON_AVISO = TiposCruzamiento.CAUCE_PUBLICO
        LUGAR_SEÑALADO = TiposCruzamiento.GENERICO
    End Enum

    Public Class CGlobales
        ''' <summary>Cruzamientos con cables: línea eléctrica, de baja tensión o telecomunicación, y teleférico.</summary>
        Public Enum EnumTipoCruzMadre
            Linea = TiposCruzamiento.LINEA_ELECTRICA_EXISTENTE
            LineaBT = TiposCruzamiento.LINEA_TELECOMUNICACION
            TDT = TiposCruzamiento.TELEFERICO
        End Enum
        ''' <summary>Colores de las catenarias: en colisión, de K mínima y normal.</summary>
        Public Enum EnumColoresCAD
            Rojo = MConfiguracion.COLOR_CATENARIA_COLISION
            CompuestoPCurvasCaten = MConfiguracion.COLOR_CATENARIA_FLECHA_MINIMA
            PuntoDeApoyo = MConfiguracion.COLOR_CATENARIA
        End Enum
    End Class

    Public Class VECAD_PLANO
        Public Enum JUSTIFICACION
            MediaIzquierda = 3
        End Enum
        Public Enum COLOR
            BLANCO = 7
        End Enum
    End Class

    ''' <summary>Columnas de la tabla del listado de apoyos.</summary>
    Public Enum DGV_COLUMS_HAS
        TIPO_FUNCION = 1
        ALTURA_CONDUCTOR = 4
    End Enum

    Public Enum ColoresTexto
        BLANCO = 7
    End Enum

    Public Enum ALINEACION_TEXTO
        centerCenter = 4
    End Enum

    Public Enum eAlineacionMText
        MiddleMiddleCenter = 4
    End Enum

    Public Class CEntidad
        Public Enum EJustificacionMTEXT
            iMiddleCenter = 4
        End Enum
    End Class

    ''' <summary>Posición de la cruceta de un punto de cable de apoyo especial (MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES).</summary>
    Public Enum ECruceta
        Izquierda = 0
        Derecha = 1
    End Enum

End Module
