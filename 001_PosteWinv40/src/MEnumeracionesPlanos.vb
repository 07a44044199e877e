''' <summary>
''' Índices y códigos que usan la planta, el perfil y los planos generados. Cada valor es la posición
''' del texto correspondiente en las listas de MConfiguracion (FUNCIONES_APOYOS, SENTIDO_CABLES,
''' CIRCUITO_PREDOMINANTE, CRUCETA_PREDOMINANTE, TIPOS_CRUZAMIENTOS, TIPOS_SUJECION), un color del
''' control de CAD o el ID de una entidad aún no dibujada.
''' </summary>
Public Module MEnumeracionesPlanos
    ''' <summary>ID de una entidad que no está en el control de CAD (el ID inicial de CEntidadBase).</summary>
    Public Enum EIDGUINoExistente As Integer
        DESCONOCIDO = -1
    End Enum

    ''' <summary>FUNCIONES_APOYOS y FUNCIONES_APOYOS_NL.</summary>
    Public Enum MFuncionApoyo As Integer
        Suspension = 0
        Amarre = 1
        Anclaje = 2
        FinDeLinea = 3
        Especial = 4
        Existente = 5
    End Enum
    Public Enum ETipoFuncionApoyoNL As Integer
        Suspension = 0
        Amarre = 1
    End Enum
    Public Enum FUNCION_APOYO As Integer
        SUSPENSION = 0
        AMARRE = 1
    End Enum

    ''' <summary>SENTIDO_CABLES: con Derecha la cabeza se dibuja del otro lado y los lados se intercambian.</summary>
    Public Enum MSentidoApoyo As Integer
        Izquierda = 0
        Derecha = 1
    End Enum
    Public Enum EApoyoSentido As Integer
        FINAL_INICIO = 0
        INICIO_FINAL = 1
    End Enum

    ''' <summary>Posición de la cruceta de un apoyo especial (GetPosCruceta): 0 vertical, 1 horizontal.</summary>
    Public Enum MPosCrucetaApoyoEspecial As Integer
        Izquierda = 0
        Derecha = 1
    End Enum

    ''' <summary>CRUCETA_PREDOMINANTE.</summary>
    Public Enum MCruceta As Integer
        Tresbolillo = 0
        Montaje0 = 1
        Montaje1 = 2
        BovedaHorizontal = 3
        BovedaTriangulo = 4
        Bandera = 5
        DobleCircuito = 6
        Danubio = 7
        Portico_1_Nivel = 8
        Portico_2_Niveles = 9
        TripleCircuito = 10
        NingunaDeLasAnteriores = 11
    End Enum

    ''' <summary>CIRCUITO_PREDOMINANTE: tres conductores (simple circuito) o dos ternas (doble circuito).</summary>
    Public Enum EApoyoCircuito As Integer
        TRES_LINEAS_SUPERIOR_LIN_HORZ = 0
        CUATRO_LINEAS_SUPERIOR_LIN_HORZ = 1
    End Enum

    ''' <summary>
    ''' Armados con medidas A, G y C. Sólo el tresbolillo está en CRUCETA_PREDOMINANTE; los demás no
    ''' corresponden a ningún armado de esa lista, y esos apoyos se miden punto de cable a punto de cable.
    ''' </summary>
    Public Enum EApoyoArmado As Integer
        SIMPLE_TRESBOLILLO_LS = 0
        COMPACTO_SEPARACION = 12
        COMPACTO_8CABLES = 13
        COMPACTO_MEDIOVANO = 14
        COMPACTO_8CABLES_DC = 15
        SIMPLE_FLECHA = 16
        SIMPLE_TRESBOLILLO_SDC = 17
        SIMPLE_CANTILEVER = 18
        TIPO_NORMAL_ENTRECONDUCTORES = 19
    End Enum

    ''' <summary>TIPOS_CRUZAMIENTOS.</summary>
    Public Enum ECruzamientos As Integer
        LineaElectrica = 0
        LineaBajaTensionOTelecomunicacion = 1
        Carretera = 2
        Camino = 3
        FerrocarrilNoElectrificado = 4
        FerrocarrilElectrificado = 5
        Teleferico = 6
        EdificioEnTierra = 7
        Rio = 8
        Generico = 9
    End Enum
    ''' <summary>
    ''' Cruzamientos que limitan la posición de los apoyos, según TIPOS_CRUZAMIENTOS. Presa, puerto o
    ''' aeropuerto, dirección y torre no están en esa lista.
    ''' </summary>
    Public Enum EDTGTipoCruzamiento As Integer
        Autovia = 2
        Via_troncal_secundaria = 3
        LAV = 5
        cruce_especial_teleferico = 6
        Rio_arroyo = 8
        Presa = 10
        Puerto_Aeropuerto = 11
        Direccion_CGL = 12
        torre = 13
    End Enum
    ''' <summary>Cruzamientos de líneas, carreteras y caminos que rehacen el terreno del tramo (TIPOS_CRUZAMIENTOS).</summary>
    Public Enum TipoEnt As Integer
        LineaAT_MT = 0
        Linea = 0
        LineaAT = 0
        LineaABT = 1
        CarreteraConLinea = 2
        CaminoPrincipal = 3
        CaminoSecundario = 3
    End Enum

    ''' <summary>Colores de línea del control de CAD (índices de su paleta).</summary>
    Public Enum P3DColorLinea As Integer
        ROJO = 1
        BLANCO_NEGRO = 7
    End Enum
    ''' <summary>Color de la catenaria dibujada con su flecha mínima (COLOR_CATENARIA_FLECHA_MINIMA).</summary>
    Public Enum EColorCatenaria As Integer
        TENDIDO_RETENIDO = 2
    End Enum

    ''' <summary>TIPOS_SUJECION.</summary>
    Public Enum TIPO_SUJECION As Integer
        MONOLIGADO = 0
        CUPULA = 1
    End Enum
End Module
