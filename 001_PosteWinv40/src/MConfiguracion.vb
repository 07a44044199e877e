Option Compare Text
Option Strict Off
Option Explicit On

Imports PosteWin_v4._0.MRestaurarGuardarConfiguraciones

''' <summary>
''' Clase donde almacenamos las constantes de nuestro programa
''' </summary>
''' <remarks></remarks>
Module MConfiguracion

    ''' <summary>
    ''' Tipos de cruzamiento (posición en TIPOS_CRUZAMIENTOS) con dos bordes en planta, el punto singular
    ''' (genérico) y el par de cables, que no se dibuja en planta (ningún tipo lo es).
    ''' </summary>
    Public Enum CRUZAMIENTOTIPO
        PAR_CABLES = -1
        CT_BT = 2
        SERVICIO = 3
        VIA_ACCESO_COMUNICACION = 4
        ELECTRICOS_SECCIONADORES = 5
        ELECTRICOS_PROTECCIONES = 8
        PUNTO_SINGULAR = 9
    End Enum

    ''' <summary>
    ''' Titulo de la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TITULO_APP = "Postewin v5.2"

    ''' <summary>
    ''' Extra titulo para la versión
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTRA_TITULO_NL = "UNIVERSAL"

    ''' <summary>
    ''' Distintivo que se añade al nombre de las capas propias de la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_CAPAS As String = "__ptw_"

    ''' <summary>
    ''' Cadena de conexión con la base de datos general
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CONFIG_SGBD As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\DBMS_Evravel.mdb;Persist Security Info=True;Jet OLEDB:Database Password=<DB_PASSWORD>"

    ' *******************************************************************************************************************************************************************
    ' Constantes de resolución OS actual y plantilla de dibujo
    ' *******************************************************************************************************************************************************************

    ''' <summary>
    ''' Resolución X del programador
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RESOLUCION_X_PROGRAMADOR As Integer = 1280

    ''' <summary>
    ''' Resolución Y del programador
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RESOLUCIONY_Y_PROGRAMADOR As Integer = 1024

    ''' <summary>
    ''' Tamaño de la fuente del programador
    ''' </summary>
    ''' <remarks></remarks>
    Public TAMFUENTE_PROGRAMADOR As Double = 120

    Public Const LOGPIXELTAMFUENTE As Integer = 88

    ' Como al cargar nos toma por defecto la resolución y el tamaño de la fuente del programador estas variables
    ' nos valdrán para saber que resolución y tamaño de fuente están usando realmente los usuarios
    ' Estas variables toman el valor de RESOLUCION_X_PROGRAMADOR, RESOLUCIONY_Y_PROGRAMADOR y TAMFUENTE_PROGRAMADOR
    ' al cargar el formulario principal
    Public RESOLUCION_X_USUARIO As Integer = RESOLUCION_X_PROGRAMADOR
    Public RESOLUCION_Y_USUARIO As Integer = RESOLUCIONY_Y_PROGRAMADOR
    ''' <summary>
    ''' Module fields are initialised in declaration order. This reads TAMFUENTE_PROGRAMADOR as
    ''' 120 only because that field is declared above. If it were moved below, this would start
    ''' at 0. Unlike the resolution values, TAMFUENTE_PROGRAMADOR is a variable rather than a
    ''' Const. Later assignments to it therefore do not reach this copy, and the two can drift
    ''' apart.
    ''' </summary>
    Public TAMFUENTE_USUARIO As Double = TAMFUENTE_PROGRAMADOR

    ''' <summary>
    ''' Constante que nos da autodesk y que si a un fichero plp le cambian una letra no nos funciona
    ''' </summary>
    ''' <remarks></remarks>
    Public Const REGISTRO_PLANOS As Integer = &H743C8D0A

    ''' <summary>
    ''' Constante para la escala en X de los planos generados
    ''' </summary>
    ''' <remarks></remarks>
    Public Const XESCALA_APP As Integer = 1000

    ''' <summary>
    ''' Constante para la escala en Y de los planos generados
    ''' </summary>
    ''' <remarks></remarks>
    Public Const YESCALA_APP As Integer = 1000

    ''' <summary>
    ''' Constante para la escala en Z de los planos generados
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ZESCALA_APP As Integer = 250

    ''' <summary>
    ''' Constante par la cota inical
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COTAINICIAL_APP As Double = 0

    ''' <summary>
    ''' Constante para comparar la cota de los puntos del terreno
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COTACOMPARACION_APP As Double = 20

    ''' <summary>
    ''' Constante para la escala mínima de nuestros planos
    ''' </summary>
    ''' <remarks></remarks>
    Public ESCALAMINIMA As Double = ALTURA_INICIAL_APOYO

    ''' <summary>
    ''' Constante para la escala máxima de nuestros planos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ESCALAMAXIMA As Double = 0.03

    ''' <summary>
    ''' Tipo de linea utilizada para el propio apoyo en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_LINEA_VERTICAL_PERFIL As Integer = &HF8

    ''' <summary>
    ''' This is the _PLANO counterpart of COLOR_LINEA_VERTICAL_PERFIL. The value is 7 here
    ''' against &amp;HF8 (248) there. The two are independent, so a change to one is not
    ''' reflected in the other.
    ''' </summary>
    Public Const COLOR_LINEA_VERTICAL_PERFIL_PLANO As Integer = 7

    ''' <summary>
    ''' Borde a la traza en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_BORDE_TRAZA_PERFIL As Integer = &HF8

    ''' <summary>
    ''' This is the _PLANO counterpart of COLOR_BORDE_TRAZA_PERFIL: 7 here, &amp;HF8 (248)
    ''' there, following the same pattern as the vertical line colours above.
    ''' </summary>
    Public Const COLOR_BORDE_TRAZA_PERFIL_PLANO As Integer = 7

    ''' <summary>
    ''' Color al relleno de la traza en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_RELLENO_TRAZA_PERFIL As Integer = &H20

    ''' <summary>
    ''' This has the same value as COLOR_RELLENO_TRAZA_PERFIL, &amp;H20 = 32, which is also the
    ''' value of COLOR_TRAZA_PLANTA_DEFAULT. They are three separate constants, so each must be
    ''' edited on its own to keep them equal.
    ''' </summary>
    Public Const COLOR_RELLENO_TRAZA_PERFIL_PLANO As Integer = &H20

    ''' <summary>
    ''' Constante para el color de la catenaria en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_CATENARIA As Integer = &HF8

    ''' <summary>
    ''' COLOR para el tramo mínimo que detecta ninguna o una sola catenaria
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_CATENARIA_FLECHA_MINIMA As Integer = 2

    ''' <summary>
    ''' COLOR para el tramo de catenaria que colisiona con algo en la altura mínima
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_CATENARIA_COLISION As Integer = 1

    ''' <summary>
    ''' Color para la entidad Sustituto que siempre esta invisible
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_ENTIDAD_SUSTITUTO As Integer = &HF8

    ''' <summary>
    ''' Color para la entidad Sustituto1 que simpre esta invisible
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_ENTIDAD_SUSTITUTO1 As Integer = 7

    ''' <summary>
    ''' The colour is written as a string of three colon-separated components, here 155, 155 and
    ''' 235. Each component must stay within 0-255 to form an RGB value.
    ''' </summary>
    Public Const COLOR_FONDO_GUI_PERFIL As String = "155:155:235"

    ''' <summary>
    ''' This is currently equal to COLOR_FONDO_GUI_PERFIL ("155:155:235"), but it is a separate
    ''' constant, so changing the profile background does not change this one.
    ''' </summary>
    Public Const COLOR_FONDO_GUI_PLANTA As String = "155:155:235"

    ''' <summary>
    ''' The components are 119, 136 and 153, in the same colon-separated form as the other GUI
    ''' background colours.
    ''' </summary>
    Public Const COLOR_FONDO_GUI_PLANOS_DESHABILITADOS As String = "119:136:153"

    ''' <summary>
    ''' Color por defecto en los planos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_SNAP As String = "100:100:15"

    ''' <summary>
    ''' Color para la linea de distancia mínima conductor-terreno en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_LINEA_DIST_MIN_CONDUCTOR_TERRENO_PERFIL As Integer = 1

    ''' <summary>
    ''' &amp;HFE = 254.
    ''' </summary>
    Public Const COLOR_ENTIDADES_PLANTA As Integer = &HFE

    ''' <summary>
    ''' Color para la numeración de las cruces en la planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_DENOMINACION_CRUZ As Integer = &HF8

    '*******************************************************************************************************************************************************
    ' Constantes donde se guarda el título de los ficheros críticos de la aplicación que no deben ser modificados.
    ' En caso de ser modificados, el programa no sabrá leerlos y fallará (el propio programa detecta esto de forma automática)
    '*******************************************************************************************************************************************************

    Public Const FILE_AIPP As String = "[AIPP]"
    Public Const FILE_PERFIL As String = "[PERFIL]"
    Public Const FILE_CAPAS As String = "[CAPAS]"
    Public Const FILE_USUARIO As String = "[USUARIO]"
    Public Const FILE_PLANTA As String = "[PLANTA]"
    ''' <summary>
    ''' The closing bracket keeps "[PLANTA]" from being a prefix of "[PLANTA_V2]", so a prefix
    ''' or equality test for one marker never matches the other. Any new marker needs the same
    ''' brackets to keep that property.
    ''' </summary>
    Public Const FILE_PLANTA_V2 As String = "[PLANTA_V2]"
    Public Const FILE_BLOQUES As String = "[BLOQUES]"
    ''' <summary>
    ''' This closes the section opened by FILE_BLOQUES ("[BLOQUES]"). The two markers work as a
    ''' pair, so renaming one without the other leaves a block with no matching start or end.
    ''' </summary>
    Public Const FILE_FIN_BLOQUES As String = "[FIN BLOQUES]"
    ''' <summary>
    ''' The constant name is singular, but the marker text is plural, "[APOYOS]". Existing files
    ''' contain the plural form, so only the name, not the value, can be changed freely.
    ''' </summary>
    Public Const FILE_APOYO As String = "[APOYOS]"


    '*******************************************************************************************************************************************************
    ' Fin constantes para la identificación en los ficheros
    '*******************************************************************************************************************************************************


    '*******************************************************************************************************************************************************
    ' Constantes para identificar las entidades en planta/perfil en el array que nos guarda las entidades que importamos
    '*******************************************************************************************************************************************************

    Public Const FILE_PUNTO As String = "[PUNTO]"
    Public Const FILE_POLYLINE As String = "[POLYLINE]"
    ''' <summary>
    ''' This is a separate tag from FILE_POLYLINE. With brackets, "[POLYLINE]" does not occur
    ''' inside "[LWPOLYLINE]". Without them, a substring search for POLYLINE would match both
    ''' entity kinds.
    ''' </summary>
    Public Const FILE_LWPOLYLINE As String = "[LWPOLYLINE]"
    Public Const FILE_LINE As String = "[LINE]"
    Public Const FILE_ARC As String = "[ARC]"
    Public Const FILE_CIRCLE As String = "[CIRCLE]"
    Public Const FILE_ELLIPSE As String = "[ELLIPSE]"
    Public Const FILE_TEXT As String = "[TEXT]"
    ''' <summary>
    ''' Inside brackets, "[TEXT]" is not found within "[MTEXT]". The bare word TEXT is contained
    ''' in MTEXT, so any lookup must use the full bracketed value.
    ''' </summary>
    Public Const FILE_MTEXT As String = "[MTEXT]"
    ''' <summary>
    ''' The constant is named FILE_BLOCK, but the stored tag is "[INSERT]", the entity type name
    ''' for block references. Search for the value, not the constant name, when tracing block
    ''' entries in saved data.
    ''' </summary>
    Public Const FILE_BLOCK As String = "[INSERT]"
    ''' <summary>
    ''' This is a single-character field separator for AIPP records. A value that itself
    ''' contains '|' would be split into an extra field when read back, so text written into
    ''' these records cannot contain the character.
    ''' </summary>
    Public Const DELIMITADOR_AIPP As Char = "|"c

    '*******************************************************************************************************************************************************
    ' Fin constantes para la identificación en los ficheros
    '*******************************************************************************************************************************************************

    ''' <summary>
    ''' Ancho de la traza en perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANCHO_TRAZA_PERFIL As Double = 0.4

    ''' <summary>
    ''' 0.6 against 0.4 for ANCHO_TRAZA_PERFIL, so the _PLANO width is 1.5 times the perfil
    ''' width.
    ''' </summary>
    Public Const ANCHO_TRAZA_PERFIL_PLANO As Double = 0.6

    ''' <summary>
    ''' Constante para el numero de vertices de la catenaria del perfil
    ''' </summary>
    ''' <remarks>La función bulge por encima de este valor hace un arc que se pierde por debajo</remarks>
    Public Const NUM_VERTICES_CATENARIA_PERFIL As Integer = 101

    ''' <summary>
    ''' Grosor máximo para la catenaria
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_CATENARIA As Double = 0

    ''' <summary>
    ''' Vano máximo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VANO_MAXIMO_CATENARIA As Double = 1000

    ''' <summary>
    ''' Color del borde del cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_BORDE_CRUZAMIENTO_PERFIL As Integer = 1

    ''' <summary>
    ''' Hatch al cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const HATCH_CRUZAMIENTO_PERFIL As String = "ANSI31"

    ''' <summary>
    ''' Color del hatch del cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_HATCH_CRUZAMIENTO_PERFIL As Integer = 1

    ''' <summary>
    ''' Escala del hatch del cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ESCALA_HATCH_CRUZAMIENTO_PERFIL As Double = 50

    ''' <summary>
    ''' Angulo de la escala del hatch del cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANGULO_HATCH_CRUZAMIENTO_PERFIL As Double = 0

    ''' <summary>
    ''' Tipo de linea para las entidades añadidas en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIPO_LINEA_PERFIL As Integer = 0

    ''' <summary>
    ''' Max nodos polilinea terreno
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_NODOS_POLILINEA_TERRENO As Integer = 20000

    ''' <summary>
    ''' Nombre de la capa de la traza en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_TRAZA_PLANTA As String = "Traza" & DIST_CAPAS

    ''' <summary>
    ''' Color para la traza
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_TRAZA_PLANTA_DEFAULT As Integer = 32

    ''' <summary>
    ''' Constante para el numero de vertices de la catenaria de planta
    ''' </summary>
    ''' <remarks>La función bulge por encima de este valor hace un arc que se pierde por debajo</remarks>
    Public Const NUM_VERTICES_CATENARIA_PLANTA As Integer = 101

    ''' <summary>
    ''' Gestión Catenarias en planta------------------------------------------------------------------------------------------------------------------
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_CATENARIAS_PLANTA As String = "Catenarias" & DIST_CAPAS

    ''' <summary>
    ''' Border color for the catenarias planta
    ''' </summary>
    ''' <remarks>This is the color that the upper catenaria will take</remarks>
    Public Const COLOR_CATENARIA_SUPERIOR As Integer = 6

    ''' <summary>
    ''' Fill color for the catenarias planta
    ''' </summary>
    ''' <remarks>This is the color that the lower catenaria will take</remarks>
    Public Const COLOR_CATENARIA_INFERIOR As Integer = 5

    ''' <summary>
    ''' Constante para el nombre de la capa por defecto en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_DEFAULT_PLANTA As String = "0"

    ''' <summary>
    ''' Margen para la altura inicial de las catenarias
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MARGEN_SEGURIDAD_ALTURA_CATENARIA As Double = 0.01

    ''' <summary>
    ''' Tiempo de feedback al lanzar el popup del apoyo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIME_DELAY_POPUP_APOYO As Integer = 10000

    ''' <summary>
    ''' El tamaño del tramo de catenaria de la cruceta a la intersección de linea para comprobar si intersecta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_TRAMO_CATENARIA_CRUZ_LINEAS As Double = 0.5

    ''' <summary>
    ''' Incremento de cada vez que se aumenta la altura de un crucero en calcularLineaCaso4
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INCREMENTO_ALTURA_APOYO_VANO_CONSTANTE As Double = 0.5

    ''' <summary>
    ''' Incremento de cada vez que se disminuye el vano en calcularLineaCaso3
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INCREMENTO_DISTANCIA_APOYO_ALTURA_CONSTANTE As Double = 0.5

    '''<summary>
    ''' Nombre del fichero que contiene nuestros tipos de linea
    '''</summary>
    '''<remarks></remarks>
    Public Const FILE_TIPO_LINEAS As String = "TipoLinea.lin"

    '''<summary>
    ''' Delimitador coma para recorrer cada fila del fichero de líneas
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DELIMITADOR_TIPO_LINEA As String = ","

    ''' <summary>
    ''' Nombre de la nueva línea por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIPO_LINEA_DEFECTO As String = "Continuous"

    '''<summary>
    ''' Si coja ese TipoLinea.lin lía el caos, luego decidir si hacer un fichero propio o lo vamos dejando
    '''</summary>
    '''<remarks></remarks>
    Public Const TIPO_LINEA_DIST_MIN_CON_TERRENO As String = "TRAZOSX2"
    Public Const SMOOTHING_LINEA_DEFECTO As Integer = 0

    ''' <summary>
    ''' Constante que contiene el fichero que nos genera los hatches
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FICH_HATCHES As String = "Hatches.pat"

    ''' <summary>
    ''' Denominación del punto inicial
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DENOM_PUNTO_INICIAL As String = "Punto Origen"

    '''<summary>
    ''' Zonas que nos aparecerán en el fichero de configuraciones
    '''</summary>
    '''<remarks></remarks>
    Public ZONAS_COTA() As String = {"A", "B", "C", "Usuario"}

    '''<summary>
    ''' Valor de cota por defecto para el punto, siendo usuario (cero por defecto, luego save en config pero ya)
    '''</summary>
    '''<remarks></remarks>
    Public Const COTA_PUNTO_TOPOGRAFICO_DEFAULT As Double = 0

    '''<summary>
    ''' Valor de ángulo por defecto
    '''</summary>
    '''<remarks></remarks>
    Public Const ANGULO_PUNTO_TOPOGRAFICO_DEFAULT As Double = 0

    '''<summary>
    ''' Valor de distancia por defecto
    '''</summary>
    '''<remarks></remarks>
    Public Const DISTANCIA_PUNTO_TOPOGRAFICO_DEFAULT As Double = 100

    ''' <summary>
    ''' Nivel de contaminacion para el punto, siendo ligero por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public NIVELCONTAMINACION_PUNTO_TOPOGRAFICO() As String = {"Ligero", "Medio", "Fuerte", "Muy fuerte"}

    ''' <summary>
    ''' Posición por defecto del nivel de contaminación del punto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const POS_NC_PUNTOP_DEFAULT As Byte = 1

    '''*******************************************************************************************************************************************************
    ''' PERFIL: Configuración de capas/líneas-perfil que representan los cruzamientos en el perfil y en la línea.
    ''' PLANTA Y PERFIL: Configuración de capas que representan los cruzamientos del perfil y de la planta
    '''*******************************************************************************************************************************************************

    ' Estos arrays deben estar relacionados de forma directa, es decir, si cambiamos algún objeto e el array TIPOS_CRUZAMIENTOS debemos hacer lo mismo
    ' en el array COLORES_CRUZAMIENTOS para que estén sincronizados

    ''' <summary>
    ''' Constante que nos dice todos los cruzamientos disponibles en la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPOS_CRUZAMIENTOS() As String = {
        "Línea eléctrica" & DIST_CAPAS,
        "Línea de baja tensión o línea de telecomunicación" & DIST_CAPAS,
        "Carretera" & DIST_CAPAS,
        "Cañada real, vía verde, camino o similar" & DIST_CAPAS,
        "Ferrocarril no electrificado" & DIST_CAPAS,
        "Ferrocarril electrificado, tranvía o trolebus" & DIST_CAPAS,
        "Teleférico y cable transportador" & DIST_CAPAS,
        "Edificio o construcción" & DIST_CAPAS,
        "Río o canal, navegable o flotable" & DIST_CAPAS,
        "Cruzamiento genérico (árboles, rocas, etc,...)" & DIST_CAPAS
    }

    ''' <summary>
    ''' Al igual que los tipos de cruzamientos en perfil, cada uno tiene un color
    ''' </summary>
    ''' <remarks></remarks>
    Public COLORES_CRUZAMIENTOS() As Integer = {
        COLOR_LINEA_DIST_MIN_CONDUCTOR_TERRENO_PERFIL,
        COLOR_LINEA_DIST_MIN_CONDUCTOR_TERRENO_PERFIL,
        COLOR_RELLENO_TRAZA_PERFIL,
        COLOR_RELLENO_TRAZA_PERFIL,
        8,
        8,
        3,
        60,
        5,
        2
    }

    ''' <summary>
    ''' Cruzamiento por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CRUZAMIENTO_DEFAULT As Integer = 2

    ''' <summary>
    ''' Capa por defecto del cruzamiento
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_CRUZAMIENTO_DEFAULT As String = "Ninguna"

    ''' <summary>
    ''' Distancia de la línea paralela a la carretera
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_LINEA_PARALELA_CARRETERA As Double = 100

    ''' <summary>
    ''' Ángulo de la línea del cruzamiento
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANGULO_LINEA_CRUZAMIENTO As Double = 90

    ''' <summary>
    ''' Modo del cruzamiento por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MODO_CRUZAMIENTO_DEFAULT As Integer = 0

    ''' <summary>
    ''' Valores de tensiones nominales contenidos en el fichero de curva
    ''' </summary>
    ''' <remarks></remarks>
    Public TENSIONES_NOMINALES() As Integer = {3, 6, 10, 15, 20, 25, 30, 45, 66, 110, 132, 150, 220, 400}

    ''' <summary>
    ''' Tension por defecto de la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TENSION_DEFAULT As Integer = 4

    ''' <summary>
    ''' Esta constante nos dice los tipos de cables que podemos incluir en nuestro perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPOS_CABLES() As String = {"Cable de tierra", "Conductor"}

    ''' <summary>
    ''' Valor por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIPO_CABLE_DEFAULT As Integer = 0

    ''' <summary>
    ''' Numero de cables que admitimos (Revisar TIPOS_CABLES)
    ''' </summary>
    ''' <remarks></remarks>
    Public NUMERO_CABLES_TIERRA() As Integer = {1, 2}

    '''*******************************************************************************************************************************************************
    ''' LINEAS-PERFIL que representan los conductores, dimensiones de las mismas, etc...
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Color para los conductores en las líneas del perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_CONDUCTORES_LINEAS_PERFIL As Integer = 2

    ''' <summary>
    ''' Color para el cable de tierra en las líneas del perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_CABLETIERRA_LINEAS_ELECT_PERFIL As Integer = 1

    ''' <summary>
    ''' Radio del punto que representa el conductor
    ''' </summary>
    ''' <remarks></remarks>
    Public RADIO_PUNTO_LINEAS_PERFIL As Double = 2

    ''' <summary>
    ''' Número de nodos del ellipse que representa el punto del conductor
    ''' </summary>
    ''' <remarks></remarks>
    Public NUM_NODOS_ELLIPSE_LINEAS_PERFIL As Double = 10

    ''' <summary>
    ''' Número máximo de apoyos por encima del cruzamiento para albergar una colision
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_APOYOS_COLISION_CRUZAMIENTO As Integer = 1

    ''' <summary>
    ''' Constante para quitar a la hora de mostrar la denominación de la cruz
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INCREMENTO_ALTURA_DENOMINACION_CRUZ As Double = 1

    ''' <summary>
    ''' Grosor para las entidades por defecto a la hora de ser insertadas en AutoCAD
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_LINEA_DEFAULT As Double = 0

    ''' <summary>
    ''' This is 2, against GROSOR_LINEA_DEFAULT (0) and GROSOR_BORDE_CRUZAMIENTO_PERFIL (0.4).
    ''' </summary>
    Public Const GROSOR_LINEA_CRUZAMIENTO_PLANTA As Double = 2

    ''' <summary>
    ''' Grosor del borde del cruzamiento en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_BORDE_CRUZAMIENTO_PERFIL As Double = 0.4

    '''*******************************************************************************************************************************************************
    ''' APOYOS en planta/perfil
    '''*******************************************************************************************************************************************************

    ' Constante para la altura inicial del apoyo al hacer un punto de inserción
    Public Const ALTURA_INICIAL_APOYO As Double = 25

    ''' <summary>
    ''' Margen para el ángulo dentro de donde es el punto.p de esa distancia
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MARGEN_ERROR_CON_PUNTOP_ANGULO As Double = 0.001

    ''' <summary>
    ''' Margen para ajustar en el desplazamiento de elementos conectados para terminar sincronizando elementos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MARGEN_ERROR_CON_PUNTOP_ANGULO_EN_DESPLAZAMIENTO As Double = 0.1

    ''' <summary>
    ''' Color de la capa de los puntos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_CAPA_APOYOS_PERFIL As Double = &H2C

    ''' <summary>
    ''' Color para los apoyos en perfil
    ''' </summary>
    ''' <remarks>Border color</remarks>
    Public Const COLOR_APOYO_AM_O_ANC_ANG_O_FL As Double = &HF4
    ''' <summary>
    ''' &amp;H58 = 88. The apoyo colours in this group are declared As Double, although they
    ''' hold whole colour indices. The values are exact, but code that expects an Integer index
    ''' has to convert them. With Option Strict Off, that conversion happens implicitly.
    ''' </summary>
    Public Const COLOR_APOYO_AM_O_ANC_NO_ANG As Double = &H58
    ''' <summary>
    ''' &amp;H5 = 5, the same index as COLOR_CATENARIA_INFERIOR. They are separate constants, so
    ''' changing one leaves the other unchanged.
    ''' </summary>
    Public Const COLOR_APOYO_SUSPENSION As Double = &H5
    ''' <summary>
    ''' &amp;HDE = 222.
    ''' </summary>
    Public Const COLOR_APOYO_ESPECIAL As Double = &HDE
    ''' <summary>
    ''' &amp;H7C = 124.
    ''' </summary>
    Public Const COLOR_APOYO_EXISTENTE As Double = &H7C

    ''' <summary>
    ''' Color para los apoyos en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_APOYOS_PLANTA As Integer = &HF8

    ''' <summary>
    ''' Color para el comentario del apoyo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_COMENTARIO_APOYO As Integer = 2

    ''' <summary>
    ''' Color para el texto de la denominación del apoyo en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_DENOMINACION_APOYO_PERFIL As Integer = 2

    ''' <summary>
    ''' Color para el texto de la denominación del apoyo en la planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_DENOMINACION_APOYO_PLANTA As Integer = 2

    ''' <summary>
    ''' Color de la bandera del ángulo en planta y perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_BANDERA_ANGULO As Integer = 2

    ''' <summary>
    ''' Altura de la bandera del ángulo en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_BANDERA_ANGULO As Double = 2

    ''' <summary>
    ''' Distancia en vertical del angulo del apoyo para marcar el ángulo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const REJILLA_X_BANDERA_ANGULO As Double = 1

    ''' <summary>
    ''' Decremento desde la cota del apoyo a la altura del ángulo del apoyo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const REJILLA_Z_BANDERA_ANGULO As Double = 0.25

    ''' <summary>
    ''' Máximo número de caracteres que puede contener un comentario o denominación de un apoyo para que no se salga de las líneas del pliego
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_CARACTERES_COMEN_Y_DENOM_APOYO As Integer = 20

    ''' <summary>
    ''' Altura del comentario del apoyo en planta/perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_COMENTARIO_APOYO As Integer = 4

    ''' <summary>
    ''' Altura de la demonominación del apoyo en el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_DENOMINACION_APOYO_PERFIL As Integer = 1

    ''' <summary>
    ''' Altura de la demonominación del apoyo en el planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_DENOMINACION_APOYO_PLANTA As Integer = 3

    ''' <summary>
    ''' Grosor del cuerpo del apoyo en perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_APOYO As Double = 0.4

    ''' <summary>
    ''' Tipo de línea del cuerpo del apoyo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIPO_LINEA_APOYO As String = "Continuous"

    ''' <summary>
    ''' Altura máxima que puede alcanzar un apoyo en la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_MAXIMA_APOYO As Double = 200

    ''' <summary>
    ''' Margen en pixeles para la colisión del balón, bandera y demás
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MARGEN_COLISION_APOYO_IZQ As Integer = 10

    '''*******************************************************************************************************************************************************
    ''' Capas de apoyos en planta y perfil
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Nombre de la capa de comentariosu puntos topográficos de planta/perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_APOYOS As String = "Apoyos" & DIST_CAPAS

    ''' <summary>
    ''' Nombre de la capa denominación de apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_DENOMINACION_APOYOS_PLANTA As String = "Denominación apoyos" & DIST_CAPAS

    ''' <summary>
    ''' Esta distancia sirve para saber la longitud máxima que puede tener un segmento de la catenaria
    ''' a la hora de crear un apoyo virtual en modo tangente sin supone un error la hora de ir haciendo barrido
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_MAX_APOYO_VIRTUAL_MODO_TANGENTE As Double = 1000

    ''' <summary>
    ''' Constante para saber las funciones de los apoyos-------------------------------------------------------------------------------
    ''' </summary>
    ''' <remarks></remarks>
    Public FUNCIONES_APOYOS() As String = {"Suspensión", "Amarre", "Anclaje", "Fin de línea", "Especial", "Existente"}
    ''' <summary>
    ''' This array is parallel to FUNCIONES_APOYOS. Both hold six entries, and index i here
    ''' abbreviates index i there: 0 is "Suspensión"/"SUSP", 3 is "Fin de línea"/"FL". Adding,
    ''' removing or reordering a function needs the same change in both arrays. It also needs a
    ''' check of INDEX_FUNCION_APOYO_INICIAL_FINAL (3), INDEX_FUNCION_APOYO_ANGULO (2) and
    ''' INDEX_FUNCION_APOYO_DEFAULT (0), which point into these arrays by position.
    ''' </summary>
    Public ABREVIACIONES_FUNCIONES() As String = {"SUSP", "AM", "ANC", "FL", "ESPEC", "EXIST"}

    ''' <summary>
    ''' Esto define si una cruceta es para línea o contralínea
    ''' </summary>
    ''' <remarks></remarks>
    Public MOV_CRUCETAS_APOYOS_ESPECIALES() As String = {"Línea", "ContraLínea"}

    ''' <summary>
    ''' Número mínimo y máximo de niveles de fases
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MIN_NIVELES_FASES As Integer = 1
    ''' <summary>
    ''' Together with MIN_NIVELES_FASES, this gives the range 1 to 20 for the number of phase
    ''' levels.
    ''' </summary>
    Public Const MAX_NIVELES_FASES As Integer = 20

    '''<summary>
    ''' Esta constante contiene la posición primerio del array en el que solo pueden estar las funciones de inicio y final
    '''</summary>
    '''<remarks></remarks>
    Public INDEX_FUNCION_APOYO_INICIAL_FINAL As Integer = 3

    '''<summary>
    ''' Esta constante contiene la posición del ángulo a nivel de funciones (por defecto suspensión, luego se cambia por el listado DGV)
    '''</summary>
    '''<remarks></remarks>
    Public INDEX_FUNCION_APOYO_ANGULO As Integer = 2

    ''' <summary>
    ''' This is index 0 of FUNCIONES_APOYOS, "Suspensión" (ABREVIACIONES_FUNCIONES "SUSP"). It
    ''' is declared Public and not Const, like the other two function indices above, so it can
    ''' be reassigned at run time.
    ''' </summary>
    Public INDEX_FUNCION_APOYO_DEFAULT As Integer = 0

    ''' <summary>
    ''' Constante para saber las funciones de los apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Public SEGURIDAD_APOYOS() As String = {"Normal", "Reforzada"}

    ''' <summary>
    ''' Variable para que en el combobox salga algo si no podemos elegir el valor del cruzamiento como no te muestra vacio con CB.Text = ""
    ''' </summary>
    ''' <remarks></remarks>
    Public SIN_VALOR As String = "---"

    ''' <summary>
    ''' Ancho por defecto del apoyo de planta cuya superficie define el cuadradp
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANCHO_APOYO_PLANTA_DEFAULT As Double = 2

    ''' <summary>
    ''' Longitud por defecto que define el radio de los apoyos existentes en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LONG_APOYO_PLANTA_DEFAULT As Double = 4

    'Variables necesarias para el artículo 30 de la ICTE-08/09/2014
    Public H_APOYO() As Double = {2.1, 2.1, 2.85, 4, 5.75}
    ''' <summary>
    ''' A_APOYO, C_APOYO and G_APOYO each have five entries, the same count as H_APOYO. An index
    ''' valid for one is valid for all four only while the lengths stay equal. The A, C and G
    ''' arrays currently hold identical values, but editing one leaves the others unchanged.
    ''' </summary>
    Public A_APOYO() As Double = {1.5, 1.5, 2, 2.8, 4}
    Public C_APOYO() As Double = {1.5, 1.5, 2, 2.8, 4}
    Public G_APOYO() As Double = {1.5, 1.5, 2, 2.8, 4}
    ''' <summary>
    ''' B_APOYO and J_APOYO are single values, not five-entry tables. Both are variables rather
    ''' than Consts, so they can be reassigned at run time.
    ''' </summary>
    Public B_APOYO As Double = 0.25
    Public J_APOYO As Double = 1
    ''' <summary>
    ''' 0.5 is twice B_APOYO (0.25). Unlike B_APOYO, this is a Const, so run-time changes to
    ''' B_APOYO do not affect it.
    ''' </summary>
    Public Const VALOR_B_EN_MONTAJE1_Y_BOVEDATRIANGULO As Double = 0.5

    ''' <summary>
    ''' Tabla del fichero de configuración del artículo 30 (calculos) -------------------------------------------------------------------
    ''' </summary>
    ''' <remarks>También afecta al cuerpo del apoyo, es decir, su altura ya que este se establece a partir del primer conductor</remarks>
    Public Const ALTURA_BOVEDA As Double = 1.5

    ''' <summary>
    ''' Variable global para los sentidos de los cables en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public SENTIDO_CABLES() As String = {"Izquierda", "Derecha"}
    ''' <summary>
    ''' This is index 0 of SENTIDO_CABLES, "Izquierda". Index 1 would be "Derecha". Any other
    ''' value falls outside the two-entry array.
    ''' </summary>
    Public Const DEFAULT_SENTIDO_CABLE As Integer = 0

    ''' <summary>
    ''' Número de ediciones que pueden tener los apoyos en la que no se regeneran, pasado este valor se regeneran ---------------------------
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MIN_EDIT_APOYOS_EDITADOS_REGEN As Integer = 10

    '''*******************************************************************************************************************************************************
    ''' Fin de apoyos en planta y perfil
    '''*******************************************************************************************************************************************************


    '''*******************************************************************************************************************************************************
    ''' BOLA en planta
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Multiplicador para el factor de escala de las bolas en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FACTOR_ESCALA_BOLA As Integer = 3

    ''' <summary>
    ''' Color para la bola del punto topográfico en planta
    ''' </summary>
    ''' <remarks>Border y Fill</remarks>
    Public Const COLOR_BOLA As Integer = 2

    ''' <summary>
    ''' Variable con el nombre de la capa de la bola en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_CAPA_BOLA_PLANTA As String = "Bola " & DIST_CAPAS

    '''*******************************************************************************************************************************************************
    ''' CATENARIAS en el perfil
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Constante para el K de las catenarias
    ''' </summary>
    ''' <remarks></remarks>
    Public Const K_CATENARIA As Double = 850
    ''' <summary>
    ''' K_CATENARIA (850) lies inside the range K_MIN_CATENARIA to K_MAX_CATENARIA (50 to
    ''' 15000). A new default outside these limits would start outside the range the limits
    ''' describe.
    ''' </summary>
    Public Const K_MIN_CATENARIA As Double = 50
    Public Const K_MAX_CATENARIA As Double = 15000
    ''' <summary>
    ''' This is an Integer, while the K value and its limits are Doubles.
    ''' </summary>
    Public Const DISTANCIA_K_CATENARIA_GUI_PERFIL As Integer = 1

    ''' <summary>
    ''' Valor alto para incluir todo en las funciones que comparan alturas
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_MAX_DEFAULT As Double = Double.MaxValue

    '''<summary>
    ''' número máximo de iteracciones para comprobar una tangente de una cantenaria
    '''</summary>
    '''<remarks></remarks>
    Public Const MAX_ITERACCIONES_TANGENTE_CATENARIA As Integer = 5000

    ''' <summary>
    ''' Constante declarada que nos representa la distancia de incremento del tramo vertical de la altura mínima de la catenaria
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INC_TRAMO_ALTURA_MINIMA As Double = 0.1

    ''' <summary>
    ''' Color de las catenarias por debajo de la altura mínima
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_LINEA_ALTURA_MINIMA_CATENARIA As Integer = 3

    ''' <summary>
    ''' COLOR DEL TEXTO DE LAS CATENARIAS. (HEAD PER 2W DE GROSOR DE LINEA)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_TEXTO_CATENARIA As Integer = &HF8

    '''*******************************************************************************************************************************************************
    ''' FIN CATENARIAS
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Variable global que almacena el tipo de conductor a nivel de listas-combo
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPO_CONDUCTOR() As String = {
        "Acero", "Aluminio", "Cobre", "OPGW", "OPPC", "Baja Tensión", "Unipolares reunidos en haz",
        "Recubiertos", "Otros"
    } '9 tipos de conductor

    ''' <summary>
    ''' Constante que define el nombre de la tabla de los conductores CAMBIEN EL NOMBRE A CONDUCTORES PERO YA LUEGO EN EL MIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TABLA_CONDUCTORES As String = "Conductores"

    ''' <summary>
    ''' Constante que define los campos de la tabla
    ''' </summary>
    ''' <remarks></remarks>
    Public TABLA_CONDUCTORES_CAMPOS() As String = {
        TABLA_AISLADORES_CAMPO_0,
        "Nombre",
        "Nombre UNE",
        "Tipo",
        "Sección (mm²)",
        "Modulo elasticidad (daN/mm²)",
        "Peso (kg/m)",
        "Diámetro aparente (mm)",
        "Carga de rotura (daN)",
        "Coeficiente dilatación (ºCe-1x10e-6)",
        "Resistencia a 20º",
        "Zona A Cond 1",
        "Zona A Cond 2",
        "Zona B Cond 1",
        "Zona B Cond 2",
        "Zona B Cond 3",
        "Zona B Cond 4",
        "Zona C Cond 1",
        "Zona C Cond 2",
        "Zona C Cond 3",
        "Zona C Cond 4"
    }

    ''' <summary>
    ''' Variable de las funciones que tiene el conductor global
    ''' </summary>
    ''' <remarks></remarks>
    Public FUNCION_CABLE() As String = {"Conductor", "Hilo de tierra"} 'Adicional, 4 cuando metemos el de fibra (ADSS)

    ''' <summary>
    ''' Constante que define el nombre de la tabla de los aisladores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TABLA_AISLADORES As String = "Aisladores"

    ''' <summary>
    ''' This ID column name is shared by two tables. TABLA_CONDUCTORES_CAMPOS uses the same
    ''' constant as its first field, so renaming it changes the key column expected in
    ''' Conductores as well as in Aisladores. TABLA_CONDUCTORES_CAMPOS can refer to it before
    ''' this line only because it is a Const.
    ''' </summary>
    Public Const TABLA_AISLADORES_CAMPO_0 As String = "ID"
    Public Const TABLA_AISLADORES_CAMPO_1 As String = "Denominación"
    ''' <summary>
    ''' The unit is part of the column name, so relabelling the field for another unit also
    ''' renames the database column that is looked up.
    ''' </summary>
    Public Const TABLA_AISLADORES_CAMPO_2 As String = "Longitud (m)"
    ''' <summary>
    ''' The column name contains the non-ASCII character ², along with spaces and parentheses.
    ''' In Jet SQL, such names need square-bracket quoting.
    ''' </summary>
    Public Const TABLA_AISLADORES_CAMPO_3 As String = "Superficie expuesta (m²)"
    ''' <summary>
    ''' The column is named in kilograms. Values read from it are in kg, whatever unit the
    ''' conductor table uses for weight per metre.
    ''' </summary>
    Public Const TABLA_AISLADORES_CAMPO_4 As String = "Peso (kg)"

    ' Para hallar el vano medio se utiliza la formula vm = (Wc*b*0,8) + Wcable
    ' Como necesitamos los valores N.P.B y Vano maximom los cargo al iniciar la aplicación
    ' Troquelar en una tabla y seleccionar en funcion del prefijo la "camara"
    '*******************************************************************************************************************************************************
    ' ORDENADORES QUE PODEMOS UTILIZAR DEL AIC PARA USAR EN EL PROGRAMA
    '*******************************************************************************************************************************************************

    ''' <summary>
    ''' Variable estática para obtener la tensión nominal
    ''' </summary>
    ''' <remarks></remarks>
    Public TENSION_NOMINAL() As Double = {3, 6, 10, 15, 20, 25, 30, 45, 66, 110, 132, 150, 220, 400}

    ''' <summary>
    ''' Variable estática para obtener la tensión más elevada
    ''' </summary>
    ''' <remarks></remarks>
    Public TENSION_MAS_ELEVADA() As Double = {3.6, 7.2, 12, 17.5, 24, 30, 36, 52, 72.5, 123, 145, 170, 245, 420}

    ''' <summary>
    ''' Para obtener distancia mínima para las tensiones (función getLineaDistMinTension)
    ''' </summary>
    ''' <remarks></remarks>
    Public DEL() As Double = {0.08, 0.09, 0.12, 0.16, 0.22, 0.27, 0.35, 0.6, 0.7, 1, 1.2, 1.3, 1.7, 2.8}

    ''' <summary>
    ''' Para obtener distancia mínima para las tensiones (función getLineaDistMinTension)
    ''' </summary>
    ''' <remarks></remarks>
    Public DPP() As Double = {0.1, 0.1, 0.15, 0.2, 0.25, 0.33, 0.4, 0.7, 0.8, 1.15, 1.4, 1.5, 2, 3.2}

    ''' <summary>
    ''' Ordenada donde nos indica el número de apoyos de la tabla en la que viene  V  (Tensión nominal KV)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const POS_VALOR_TENSIONES = 4

    'Variables para ordenar el fichero de aisladores
    'Ordenada del fichero AIA donde viene el circuito predominante.
    ''' <summary>
    ''' Circuito predominante (Simple, doble circuito...)
    ''' </summary>
    ''' <remarks></remarks>
    Public CIRCUITO_PREDOMINANTE() As String = {
        "Simple circuito", "Doble circuito", "Triple circuito",
        "Ninguno de los anteriores"
    }

    ''' <summary>
    ''' Definimos el número de fases en función del tipo de circuito predominante para dibujar el apoyo en planta usando la clase Conductor (estática)
    ''' incluida dentro de Línea-Perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public NUM_FASES_CIRCUITO_PREDOMINANTE() As Integer = {3, 6, 9, 1}

    ''' <summary>
    ''' Valor donde guardamos la posición donde nos indica el circuito predominante
    ''' </summary>
    ''' <remarks></remarks>
    Public Const POS_CIRCUITO_PREDOMINANTE = 0

    ''' <summary>
    ''' Ordenada del fichero AIA donde viene la crueta predominante.
    ''' </summary>
    ''' <remarks></remarks>
    Public CRUCETA_PREDOMINANTE() As String = {
        "Tresbolillo", "Montaje 0", "Montaje 1", "Bóveda horizontal", "Bóveda triángulo", "Bandera", "Doble circuito",
        "Danubio", "Port. 1 Nivel", "Port. 2 Niveles", "Triple circuito", "Ninguna de las anteriores"
    }

    ''' <summary>
    ''' Valor donde guardamos la posición donde nos indica el tipo de crucea (que viene en el aic) que tiene el apoyo predominante
    ''' </summary>
    ''' <remarks></remarks>
    Public ABREVIACION_CRUCETA_PREDOMINANTE() As String = {"TR", "M0", "M1", "BH", "BT", "BA", "DC", "DA", "P1N", "P2N", "TC", "NA"}
    ''' <summary>
    ''' With Option Strict Off and no As clause, this Const takes its type from the literal,
    ''' which is Integer. Position 0 of CRUCETA_PREDOMINANTE is "Tresbolillo", and position 0 of
    ''' ABREVIACION_CRUCETA_PREDOMINANTE is "TR". Both arrays have twelve entries in matching
    ''' order, so an entry added to one needs its counterpart at the same index in the other.
    ''' </summary>
    Public Const POS_CRUCETA_PREDOMINANTE = 0

    ' Constante para saber el máximo número de conductores que pueden ir en una misma línea en cada fase, está definido así 10 porque en la entidad cruzamiento
    ' del tipo cruz eléctrica, hemos definido para 10 fases.
    ''' <summary>
    ''' Constante para saber el máximo número de conductores que pueden ir en una misma línea en cada fase
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_NUM_CONDUCTORES_FASE As Integer = 10

    ''' <summary>
    ''' Este valor será el pred / predominante de cable de tierra que admitimos para el vector que lo almacenará (va solo de 1 a 3)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_NUM_PRED_CABLE_TIERRA As Integer = 3


    ''' <summary>
    ''' Constante par obtener la distancia mínima de seguridad entre apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Public K_TERRENO() As Double = {6, 8, 10, 12}

    ''' <summary>
    ''' Constante par obtener la distancia mínima de seguridad
    ''' </summary>
    ''' <remarks></remarks>
    Public Const POS_K_TERRENO = 1

    ''' <summary>
    ''' Constante para la distancia mínima de seguridad
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SIGMA_TERRENO As Double = 3

    ''' <summary>
    ''' Constante para la distancia mínima de seguridad
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALFA_TERRENO As Double = 30

    ''' <summary>
    ''' Constante para la distancia mínima entre apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_MINIMA_ENTRE_APOYOS As Integer = 10

    ''' <summary>
    ''' Constante para la distancia mínima entre fases
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_MINIMA_ENTRE_FASES As Double = 1.5

    ''' <summary>
    ''' Constantes utilizadas en las cruces eléctricas para obtener conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CORTE_TENSION_NOMINAL_LIN_CAT_ESPECIAL As Double = 220

    ''' <summary>
    ''' Constante que mantiene
    ''' </summary>
    ''' <remarks></remarks>
    Public KPRIMA_SEGUN_LIN_CAT_ESPECIAL() As Double = {0.85, 0.75}

    ''' <summary>
    ''' Constante para obtener el K para los conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TENSION_CORTE_CALCULO_K_CONDUCTORES As Double = 30

    ''' <summary>
    ''' Constante para obtener el K para los conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public ANGULO_OSCILACION_K_CONDUCTORES() As Double = {40, 65}

    ''' <summary>
    ''' Constante para obtener el K para los conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public K_CONDUCTORES(,) As Double = {{0.6, 0.65, 0.7}, {0.55, 0.6, 0.65}}

    ' Para hallar el vano medio se utiliza la formula vm = (Wc*b*0,8) + Wcable
    ' Como necesitamos los valores N.P.B y Vano maximom los cargo al iniciar la aplicación
    ' Troquelar en una tabla y seleccionar en funcion del prefijo la "camara"
    ' *******************************************************************************************************************************************************
    ' FIN ORDENADORES QUE PODEMOS UTILIZAR DEL AIC PARA USAR EN EL PROGRAMA
    ' *******************************************************************************************************************************************************

    ''' <summary>
    ''' Estas constantes nos sirven para datos estáticos que pueda tener la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_FICH_CONFIG_GENERAL As String = "Configuración general.dat"

    ''' <summary>
    ''' Fichero donde guardamos los calculos del usuario
    ''' </summary>
    ''' <remarks></remarks>
    Public NOMBRE_FICH_PARAM_CALCULO As String = "Parámetros de cálculo.dat"

    ''' <summary>
    ''' Fichero donde guardamos los calculos del artículo 30
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_FICH_PARAM_CALCULO_ART_30 As String = "Parámetros de cálculo articulo 30.dat"

    ''' <summary>
    ''' Constante para la distancia mínima entre conductor y terreno definido por el usuario en Parámetros de cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_MIN_COND_TERRENO_DEFAULT As Double = 8

    ''' <summary>
    ''' Peso volumétrico del hielo
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PESO_VOLUMETRICO_HIELO As Double = 750

    ''' <summary>
    ''' Valores que contendrán los combos
    ''' </summary>
    ''' <remarks></remarks>
    Public VALORES_TENSE() As String = {"Sí", "No"}


    ''' <summary>
    ''' Constante para la tensión de seguridad
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COEFICIENTE_SEGURIDAD_MECANICA As Double = 2.5

    '''*******************************************************************************************************************************************************
    ''' Fichero dbmsAislador de AutoCAD (AIA)
    '''*******************************************************************************************************************************************************
    ''' <summary>
    ''' Extensión del fichero de los aisladores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_FICH_AISLADORES As String = "aia"

    '''*******************************************************************************************************************************************************
    ''' Fichero Conductoras/Hilos de tierra (AIC)
    '''*******************************************************************************************************************************************************
    ''' <summary>
    ''' Extensión del fichero de los conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_FICH_CONDUCTORES As String = "aic"

    '''*******************************************************************************************************************************************************
    ''' Fichero Parámetros de cáculo en planta/perfil (AIPDC)
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Extensión del fichero de los conductores
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_FICH_PARAM_CALCULO As String = "aipdc"

    '''*******************************************************************************************************************************************************
    ''' Ficheros propios de la aplicación
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Extensión del fichero de la extensión del proyecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_FICH_PROYECTO As String = "plp"
    ''' <summary>
    ''' The extensions in this group are stored without the leading dot: "bck", not ".bck". Code
    ''' that builds file names or dialog filters has to add the dot itself.
    ''' </summary>
    Public Const EXTENSION_FICH_BACKUP As String = "bck"
    ''' <summary>
    ''' This also has no leading dot. Matching "dwg" against a file name requires ".dwg".
    ''' </summary>
    Public Const EXTENSION_FICH_PLANO As String = "dwg"
    Public Const EXTENSION_FICH_CABEZA_APOYO As String = "pcab"


    ''' <summary>
    ''' This also has no leading dot, like every extension in this block.
    ''' </summary>
    Public Const EXTENSION_FICH_CSV As String = "csv"
    Public Const EXTENSION_FICH_EXCEL As String = "xlsx"
    Public Const EXTENSION_FICH_WORD As String = "doc"
    Public Const EXTENSION_FICH_PDF As String = "pdf"
    Public Const EXTENSION_FICH_JSON As String = "json"
    Public Const EXTENSION_FICH_XML As String = "xml"
    Public Const EXTENSION_FICH_TXT As String = "txt"
    'No sé si al final se hará esto
    Public Const EXTENSION_FICH_POWERPOINT As String = "ppt"
    'Esto sí
    Public Const EXTENSION_FICH_SQL As String = "sql"
    'Para las imágenes que añadir en los informes (al final decidirán qué formatos de imagen sacar, pero de momento está esta)
    Public Const EXTENSION_FICH_IMG_PNG As String = "png"

    ''' <summary>
    ''' En  proyectoLP, cuando añadimos un apoyo primero en planta los creamos a 10m y luego solo los va modificando en la altura
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_APOYO_CREANDO_VANO As Double = 10

    ''' <summary>
    ''' Denominación del aislador de los hilos de tierra
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DENOM_AISLADOR_HILO_TIERRA As String = "DENOM_AISLADOR_HILO_TIERRA_"

    ''' <summary>
    ''' Valores que contendrán los combos
    ''' </summary>
    ''' <remarks></remarks>
    Public VALORES_PORC_O_VA() As String = {"%", "VA"}

    ''' <summary>
    ''' Color para el valor de conductor en el select-combo del listado de cantones
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_CONDUCTOR_TEXTO_LISTADO_CANTONES As System.Drawing.Color = System.Drawing.Color.Green

    ''' <summary>
    ''' Color para el valor de hilo tierra en el select-combo del listado de cantones
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_HILOTIERRA_TEXTO_LISTADO_CANTONES As System.Drawing.Color = System.Drawing.Color.Blue

    ''' <summary>
    ''' Color para el background del combo
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_CABLE_SELECCIONADO_LISTADO_CANTONES As System.Drawing.Color = System.Drawing.Color.LightBlue

    '''*******************************************************************************************************************************************************
    ' Constante para aislador de la cadena de amarre y conductores definidos por el programador
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Constante para el máximo número de caracteres en un listbox con botón confirmar
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_INPUT_LENGTH As Integer = 50

    ''' <summary>
    ''' Constante para el máximo número de caracteres en el listbox del dgvAnguloPlantaPerfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_INPUT_LENGTH_DGV_ANGULOS As Integer = 6

    ''' <summary>
    ''' Constante para el número máximo de iteracciones en el dibujado de la catenaria en planta para conductores, siempre que se vaya a mostrar una tensión (No tensada)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_ITERACIONES_CAMBIO_CONDICIONES_1 As Integer = 100

    ''' <summary>
    ''' Constante para el número máximo de iteracciones en el dibujado de la catenaria en planta para conductores, siempre que se vaya a mostrar una tensión (TENSE)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_ITERACIONES_CAMBIO_CONDICIONES_2 As Integer = 10000

    ''' <summary>
    ''' Constante para el error máximo en el cambio de condiciones en la catenaria en planta
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ERROR_DIF_CAMBIO_CONDICIONES As Double = 0.1

    ''' <summary>
    ''' Esta es la longitud que se va a utilizar para dibujar en la planta mediante su fórmula, siempre se utiliza este vano siendo
    ''' la catenaria representada por puntos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LONGITUD_VANO_K_CATENARIA As Double = 200

    ''' <summary>
    ''' Valor mínimo y máximo para el TENSE
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TENSE_MINIMO As Double = 5
    ''' <summary>
    ''' Together with TENSE_MINIMO, this gives the accepted TENSE range of 5 to 10000.
    ''' </summary>
    Public Const TENSE_MAXIMO As Double = 10000

    ''' <summary>
    ''' Valor inicial para modo ángulo para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MODO_ANGULO As Boolean = False

    ''' <summary>
    ''' Valor inicial angulo para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_ANGULO As Integer = 15

    ''' <summary>
    ''' Valor inicial Radio inscrito para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_RADIO_INSCRITO As Double = 10

    ''' <summary>
    ''' Valor inicial malla inicial rejilla para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MALLA_INICIAL_REJILLA As Long = 5

    ''' <summary>
    ''' Valor inicial desviación para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_DESVIACION As Double = 1

    ''' <summary>
    ''' Valor inicial triángulos para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_TRIANGULOS As Long = Integer.MaxValue

    ''' <summary>
    ''' Valor máximo angulo para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MAX_ANGULO As Long = 60

    ''' <summary>
    ''' Valor máximo radio inscrito para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MAX_RADIO_INSCRITO As Long = 90

    ''' <summary>
    ''' Valor máximo malla inicial rejilla para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MAX_MALLA_INICIAL_REJILLA As Long = 20

    ''' <summary>
    ''' Valor máximo desviación para el TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TIN_MAX_DESVIACION As Long = 150

    ''' <summary>
    ''' Para el SIG
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIRECTORIO_SIG As String = "SIG"
    ''' <summary>
    ''' This is a sentinel elevation for grid cells without a valid value. A real elevation of
    ''' exactly -999 cannot be told apart from it. It is an Integer, while the other elevations
    ''' in this module are Doubles.
    ''' </summary>
    Public Const COTA_NO_VALIDA_GRID As Integer = -999

    ''' <summary>
    ''' EXTENSIÓN PARA LOS SHAPEFILES
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_PROJECTION_SIG As String = "prj"

    ''' <summary>
    ''' NOMBRE FICHERO .ASC TIN
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_FICH_3D_SIG As String = "3DTin_ptw.asc"

    ''' <summary>
    ''' Nodos del listado de servidores del SIG
    ''' </summary>
    ''' <remarks></remarks>
    Public NODOS_LISTADO_SERVIDORES_SIG() As String = {
            "listaServidores", "servidor", "direccion", "nombre"
        }

    ''' <summary>
    ''' Constantes para la configuración del Proxy
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ACTIONTIMEOUT As Double = 20000
    ''' <summary>
    ''' This is a feature count held in a Double. Whole numbers are exact in a Double up to
    ''' 2^53, so 50 compares correctly with integer counts.
    ''' </summary>
    Public Const PREVIEWMAXFEATURES As Double = 50
    Public Const PROXYSERVER As String = ""
    ''' <summary>
    ''' 80 is the standard HTTP port.
    ''' </summary>
    Public Const PROXYPORT As Integer = 80
    Public Const PROXYUSERNAME As String = ""
    Public Const PROXYPASSWORD As String = ""

    ''' <summary>
    ''' En  el SIG, cuando añadimos una capa de origen online, va con una resolución de 512x512
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_RESOLUCION_WIDTH_ONLINE_SIG As Integer = 512
    ''' <summary>
    ''' Width and height are separate constants, both 512. Changing only one of them makes the
    ''' requested online image non-square.
    ''' </summary>
    Public Const MAX_RESOLUCION_HEIGHT_ONLINE_SIG As Integer = 512

    ''' <summary>
    ''' SIG: EXTENSIÓN SIG
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXT_IMAGEN_SIG As String = "png"

    ''' <summary>
    ''' MApWindows: SRS-ENPSG-STANDARD
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SRS_EPGS_STANDARD As String = "epsg:4326"

    ''' <summary>
    ''' Anchura  Cruz SIG
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANCHURA_CRUZ_SIG As Double = 20

    ''' <summary>
    ''' Altura Cruz SIG
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ALTURA_CRUZ_SIG As Double = 15

    ''' <summary>
    ''' Directorio temporal
    ''' </summary>
    ''' <remarks></remarks>
    Public DIRECTORIO_CONTORNO_TMP As String = System.IO.Path.GetTempPath()

    ''' <summary>
    ''' Los shapefile pre definidos (para dibujar los shape de la traza
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_SHAPEFILE_CONTORNO As String = "Contorno"

    ''' <summary>
    ''' Los shapefile que podemos crear dentro del SIG (Linea o Puntos)
    ''' </summary>
    ''' <remarks></remarks>

    Public TIPOS_SHAPEFILES_A_CREAR_SIG() As String = {"Línea", "Polígono"}

    ''' <summary>
    ''' Las extensiones que deben tener los shapefiles que crea la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Public EXTENSIONES_FICH_SHP_SIG() As String = {EXTENSION_FICH_SHP_SIG, "shx", "dbf"}

    ''' <summary>
    ''' Extensión para los ficheros shapefiles
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXTENSION_FICH_SHP_SIG As String = "shp"

    ''' <summary>
    ''' Grosor de la linea para multipunto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_LINEA_INSERTAR_NODO_SIG As Integer = 2

    ''' <summary>
    ''' Color para linea traza
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_LINEA_TRAZA_SIG As Integer = RGB(System.Drawing.Color.Yellow.R, System.Drawing.Color.Yellow.G, System.Drawing.Color.Yellow.B)

    ''' <summary>
    ''' Color para colision cruz
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_COLISION_CRUZ_SIG As Integer = RGB(System.Drawing.Color.Red.R, System.Drawing.Color.Red.G, System.Drawing.Color.Red.B)

    ''' <summary>
    ''' Grosor de la linea para dibujar los shapes en el fichero
    ''' </summary>
    ''' <remarks></remarks>
    Public Const GROSOR_LINEA_SHAPES_SIG As Integer = 2

    ''' <summary>
    ''' Color a la línea que identifica el shape
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_LINEA_SHAPE_A_CREAR_SIG As Integer = RGB(System.Drawing.Color.Orange.R, System.Drawing.Color.Orange.G, System.Drawing.Color.Orange.B)

    ''' <summary>
    ''' Color del relleno del polígono que se va a crear
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_RELLENO_POLIGONO_SIG As Integer = RGB(System.Drawing.Color.Orange.R, System.Drawing.Color.Orange.G, System.Drawing.Color.Orange.B)

    ''' <summary>
    ''' Necesitamos entre un 2% y un 5% de la distancia de la ventana para comprobar distancias con los grid automáticamente
    ''' Tomamos el valor del 3% así que ahora a comprobar si aplicando este factor a las x y a las y si eso nos termina devolviendo un valor correcto y esa va a ser la tolerancia en pixeles
    ''' que vamos a utilizar para comprobar dichas distancias
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TOLERANCIA_EN_PIXELES As Double = 5

    '*******************************************************************************************************************************************************
    ' Opciones de resolución valor
    '*******************************************************************************************************************************************************

    ''' <summary>
    ''' Número de condiciones a nivel de tense que se pueden hacer-------------------------------------------------------------------------------------------
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_CONDICIONES_LIM_TENSE_POR_ZONA As Integer = 5

    ''' <summary>
    ''' Número de condiciones a nivel de flecha máxima que se pueden hacer
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_CONDICIONES_FLECHA_MAXIMA_POR_ZONA As Integer = 5

    ''' <summary>
    ''' Número de condiciones a nivel de flecha que se pueden hacer
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_CONDICIONES_FLECHA_MINIMA_POR_ZONA As Integer = 1

    ''' <summary>
    ''' Número de condiciones a nivel de tracción máxima que se pueden hacer
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_CONDICIONES_TRACCION_MAXIMA_POR_ZONA As Integer = 5

    ''' <summary>
    ''' Número de tendidos que se pueden hacer
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_CONDICIONES_TENDIDOS_POR_ZONA As Integer = 12

    '*******************************************************************************************************************************************************
    ' Fin opciones resolución valor para conductores hilos tierra
    '*******************************************************************************************************************************************************

    '*******************************************************************************************************************************************************
    ' Valores
    '*******************************************************************************************************************************************************

    ''' <summary>
    ''' Tipo de informe de Flechas y Tensiones
    ''' </summary>
    ''' <remarks></remarks>

    Public Const TITULO_INFORME_FLECHAS_Y_TENSIONES As String = "T.T."

    ''' <summary>
    '''variable global numero velores por paginas en el informe de flechas y tensiones
    ''' </summary>
    ''' <remarks></remarks>
    Public NUM_TUPLAS_F_Y_T_POR_PAGINA As Integer = 25

    ''' <summary>
    ''' Caracter que se utiliza para representar la no existencia del conductor en una fase
    ''' </summary>
    ''' <remarks></remarks>
    Public CARACTER_CONDUCTOR_NO_EN_CANTON As Char = "-"c

    '*******************************************************************************************************************************************************
    ' Informe esfuerzos
    '*******************************************************************************************************************************************************
    Public Const TITULO_INFORME_ESFUERZOS As String = "Esfuerzos sobre los apoyos"

    '*******************************************************************************************************************************************************
    ' Informe condiciones de cálculo
    '*******************************************************************************************************************************************************
    Public Const TITULO_INFORME_CONDICIONES_DE_CALCULO As String = "Condiciones de cálculo"

    '*******************************************************************************************************************************************************
    ' Informe portada
    '*******************************************************************************************************************************************************
    Public Const TITULO_INFORME_PORTADA As String = "Portada"

    '*******************************************************************************************************************************************************
    ' Informes apoyos y Apoyos Especiales
    '*******************************************************************************************************************************************************

    Public Const TITULO_INFORME_APOYOS As String = "Informe apoyos"
    Public Const TITULO_INFORME_APOYOS_ESPECIALES As String = "Informe apoyos especiales"
    Public Const TITULO_INFORME_APOYOS_SELECCIONADOS As String = "Informe apoyos seleccionados"
    Public Const FUENTE_TEXTO As String = "Times New Roman"
    ''' <summary>
    ''' 8 is the base report font size, with TAMANO_FUENTE_TEXTO_EXT (12) being 1.5 times that.
    ''' Both are Integers, so fractional sizes cannot be set here.
    ''' </summary>
    Public Const TAMANO_FUENTE_TEXTO As Integer = 8
    ''' <summary>
    ''' 12 is 1.5 times TAMANO_FUENTE_TEXTO (8).
    ''' </summary>
    Public Const TAMANO_FUENTE_TEXTO_EXT As Integer = 12
    ''' <summary>
    ''' The three entries are read as R, G and B (153, 180, 209). This is a Public array, not a
    ''' Const, so writing to an element changes the colour for every later reader in the
    ''' program.
    ''' </summary>
    Public COLOR_FONDO_EDITAR_PLANTA() As Integer = {153, 180, 209}
    ''' <summary>
    ''' This uses 24 cells per side for planta images, against 26 for perfil below. The two
    ''' grids are sized independently.
    ''' </summary>
    Public Const NUM_CELDAS_LADO_IMG_PLANTA As Integer = 24
    ''' <summary>
    ''' This uses 26 cells per side, two more than the planta image grid.
    ''' </summary>
    Public Const NUM_CELDAS_LADO_IMG_PERFIL As Integer = 26
    ''' <summary>
    ''' This has the same components as COLOR_FONDO_EDITAR_PLANTA, but it is a separate array.
    ''' Writing to one leaves the other as it was.
    ''' </summary>
    Public COLOR_FONDO_EDITAR_PERFIL() As Integer = {153, 180, 209}
    Public COLOR_LINEA_PERFIL As System.Drawing.Color = System.Drawing.Color.Black
    Public COLOR_LINEA_PLANTA As System.Drawing.Color = System.Drawing.Color.Black
    ''' <summary>
    ''' Orange marks the anterior line and Aqua the posterior one. Both differ from the Black
    ''' used for COLOR_LINEA_PERFIL and COLOR_LINEA_PLANTA, so all three stay distinguishable.
    ''' </summary>
    Public COLOR_LINEA_ANTERIOR As System.Drawing.Color = System.Drawing.Color.Orange
    Public COLOR_LINEA_POSTERIOR As System.Drawing.Color = System.Drawing.Color.Aqua
    Public COLOR_LINEA_DERIVADA As System.Drawing.Color = System.Drawing.Color.LightYellow

    Public Const GROSOR_LINEA_IMG_PERFIL As Integer = 1
    Public Const GROSOR_LINEA_IMG_PLANTA As Integer = 1
    ''' <summary>
    ''' This is twice GROSOR_LINEA_IMG_PERFIL and GROSOR_LINEA_IMG_PLANTA, which are both 1.
    ''' </summary>
    Public Const GROSOR_LINEA_GRUESA_IMG As Integer = 2
    Public Const LONG_CONDUCTOR_IMG_PLANTA As Double = 40
    ''' <summary>
    ''' This is twice LONG_CONDUCTOR_IMG_PLANTA: 80 against 40.
    ''' </summary>
    Public Const LONG_CONDUCTOR_EXT_IMG_PLANTA As Double = 80
    ''' <summary>
    ''' A value of 0 adds no extra height to the apoyo in the planta image.
    ''' </summary>
    Public Const INCREMENTO_ALTURA_IMG_APOYO_PLANTA As Integer = 0
    Public Const ANCHURA_CARACTER_IMG_APOYO_PLANTA As Integer = 10
    ''' <summary>
    ''' These are shared instances from System.Drawing.Brushes, not brushes created by this
    ''' module. Drawing code uses them without owning them, so it should not dispose them.
    ''' </summary>
    Public COLOR_CONDUCTOR As System.Drawing.Brush = System.Drawing.Brushes.Black
    Public COLOR_CONDUCTOR_EN_LINEA As System.Drawing.Brush = System.Drawing.Brushes.Yellow
    Public COLOR_HILO_TIERRA_EN_LINEA As System.Drawing.Brush = System.Drawing.Brushes.Brown
    Public COLOR_LINEA_NOMENCLATURA_IMG_PERFIL As System.Drawing.Brush = System.Drawing.Brushes.White
    Public COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL As System.Drawing.Brush = System.Drawing.Brushes.White
    Public Const RADIO_CIRCULO_IMG_PERFIL As Integer = 5
    ''' <summary>
    ''' 8 against 5 for RADIO_CIRCULO_IMG_PERFIL, so the extended circle is 1.6 times larger.
    ''' </summary>
    Public Const RADIO_CIRCULO_EXT_IMG_PERFIL As Integer = 8

    '*******************************************************************************************************************************************************
    ' Informe de apoyo especial, imagen de infer
    '*******************************************************************************************************************************************************
    Public Const ANCHO_IMAGEN_INF_AP_ESPECIAL As Integer = 500
    ''' <summary>
    ''' This equals ANCHO_IMAGEN_INF_AP_ESPECIAL (500), so the special-apoyo image is square.
    ''' </summary>
    Public Const ALTO_IMAGEN_INF_AP_ESPECIAL As Integer = 500
    ''' <summary>
    ''' This is white (255, 255, 255), the same as COLOR_FONDO_IMAGEN_PERFIL_INF_APOYOS. The two
    ''' are separate, mutable Public arrays.
    ''' </summary>
    Public COLOR_FONDO_IMG_INF_AP_ESP() As Integer = {255, 255, 255}
    ''' <summary>
    ''' 60 lies between LONG_CONDUCTOR_IMG_PLANTA (40) and LONG_CONDUCTOR_EXT_IMG_PLANTA (80),
    ''' and is an Integer where those are Doubles.
    ''' </summary>
    Public Const LONG_CONDUCTOR_IMG_PLANTA_INF_AP_ESP As Integer = 60
    Public Const TAM_FUENTE_TEXTO_IMG_PLANTA_INF_AP_ESP As Integer = 8
    ''' <summary>
    ''' This has the same width, 2, as GROSOR_LINEA_GRUESA_IMG, but it is an independent
    ''' constant.
    ''' </summary>
    Public Const GROSOR_LINEA_IMG_INF_AP_ESP As Integer = 2


    ' Informe apoyo, imagen infer
    Public Const ANCHO_IMAGEN_IMG_PERFIL_INF_APOYOS As Integer = 265
    ''' <summary>
    ''' Width and height differ (265 × 204, a ratio of about 1.3). Unlike the 500 × 500
    ''' special-apoyo image, this one is not square.
    ''' </summary>
    Public Const ALTO_IMAGEN_IMG_PERFIL_INF_APOYOS As Integer = 204

    'Cuando simulamos apoyos, su color de fondo puede venir definidos por este color
    Public COLOR_FONDO_IMAGEN_PERFIL_INF_APOYOS() As Integer = {255, 255, 255}

    ''' <summary>
    ''' This is Gray for report images, where the on-screen perfil nomenclature uses White. It
    ''' is a shared Brushes instance like the others.
    ''' </summary>
    Public COLOR_LINEA_NOMENCLATURA_IMG_APOYOS_INF_APOYOS As System.Drawing.Brush = System.Drawing.Brushes.Gray
    Public COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL_INF_APOYOS As System.Drawing.Brush = System.Drawing.Brushes.Gray

    ''' <summary>
    ''' Esta constante es la que nos determina en que momento un apoyo tiene que ser reforzado y en que momento no en función del segmento lineal
    ''' del cálculo de apoyos de línea eléctrica RRLAT (Real decreto)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COEF_HIP_NORMAL_SEG_NORMAL As Double = 1.5

    ''' <summary>
    ''' Esta constante es la que nos determina en que momento un apoyo tiene que ser reforzado y en que momento no en función del segmento lineal
    ''' del cálculo de apoyos de línea eléctrica RRLAT (Real decreto)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COEF_HIP_NORMAL_SEG_REFORZADA As Double = 1.875

    ''' <summary>
    ''' Esta constante es la que nos determina el coeficiente de seguridad de hipótesis anormaless en función del segmento lineal
    ''' del cálculo de apoyos de línea eléctrica RRLAT (Real decreto)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COEF_HIP_ANORMAL As Double = 1.2

    ''' <summary>
    ''' Esta constante es la que nos determina los la máxima tensión nominal a partir de la cuál ya no se utilizará el capítulo 3 por supuesto
    ''' y los apoyoshabrá que calcularlos con la tabla de búsqueda directa
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TENSION_NOMINAL_MAXIMA_RLAT As Double = 66

    ''' <summary>
    ''' Esta constante es la que nos determina los la máxima carga de rotura del conductor a partir de la cuál ya no se utilizará el capítulo 3 por supuesto
    ''' y los apoyoshabrá que calcularlos con la tabla de búsqueda directa
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CARGA_ROTURA_MAXIMA_CONDUCTOR_RLAT As Double = 6600

    ''' <summary>
    ''' Esta constante es la que nos determina los la máxima carga de rotura del conductor a partir de la cuál ya no se utilizará el capítulo 3 por supuesto
    ''' y los apoyoshabrá que calcularlos con la tabla de búsqueda directa en función del segmento lineal del cálculo de apoyos de línea eléctrica RRLAT (Real decreto)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_APOYOS_ANCLAJE_RLAT As Double = 3000

    ''' <summary>
    ''' Esta constante un coeficiente multiplicador en las hipótesis normales y anormales de 1,5 por hipótesis
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COEFICIENTE_SEGURIDAD_3HIPOTESIS As Double = 1.5

    ''' <summary>
    ''' Esta constante es el peso por defecto que va a tener el contrapeso
    ''' </summary>
    ''' <remarks></remarks>
    Public Const PESO_CONTRAPESO_DEFAULT As Double = 10

    ''' <summary>
    ''' Esta constante es el peso máximo que le puede poner el usuario al contrapeso
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_VALOR_PESO_CONTRAPESO As Double = 500

    ''' <summary>
    ''' Esta constante es el valor de la superficie en la que incide el viento por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SUPERFICIE_CONTRAPESO_DEFAULT As Double = 0.0095

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo ha cumplido con todas las condiciones de cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK As System.Drawing.Color = System.Drawing.Color.Green

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo no ha cumplido con alguna condición de cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR As System.Drawing.Color = System.Drawing.Color.Red

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo no ha cumplido con alguna condición de cálculo pero se muestra por pantalla
    ''' en lugar del apoyo final por ser el más aproximado que hemos encontrado para sustituirlo en caso
    ''' </summary>
    ''' <remarks>Se utiliza en la constante VALOR_APOYO_NO_ENCONTRADO</remarks>
    Public COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA As System.Drawing.Color = System.Drawing.Color.Orange

    '*******************************************************************************************************************************************************
    '  Gestión SGBD para el elegir apoyos
    '*******************************************************************************************************************************************************

    ''' <summary>
    ''' Nombre de la conexión con Access
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NOMBRE_SGBD_ELEGIR_APOYOS As String = "DBMS_Apoyos_Evravel.mdb"

    '''*******************************************************************************************************************************************************
    ''' Conexión con la base de datos DBMS_Apoyos_Evravel.mdb (Micorsoft Access)
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Para la conexión con el SGBD es necesario la ruta de origen del fichero, por este motivo no la declaramos al llamarlo como cadenaConexión.SGBD_EVRAVEL_APOYOS
    ''' sino a través de la siguiente variable, nunca hemos hecho una constante con sintaxis dinámica pero la ruta se carga al principio en el Form_load de la principal
    ''' </summary>
    ''' <remarks></remarks>
    Public CONEXION_SGBD_APOYOS As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & GetDirectorioConfiguracion() & NOMBRE_SGBD_ELEGIR_APOYOS & ";" & "Jet OLEDB:Database Password=<DB_PASSWORD>"

    ''' <summary>
    ''' Esta constante es para los apoyos que tiene cuatro patas y sabemos su tipo de fundación
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPOS_FUNDACION_4_PATAS() As String = {
        "Prismática sin cueva", "Prismática con cueva", "Cilíndrica sin cueva", "Pata de elefante"
    }

    ''' <summary>
    ''' Con esto vamos a averiguar que altura tenemos que calcular
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPOS_DE_ALTURA() As String = {
        "TOTAL",
        "FUSTE",
        "SUELO-CRUCETA"
    }
    Public Const MAX_TIEMPO_RESPUESTA_SQL As Integer = 30

    ''' <summary>
    ''' Esta constante es para el campo de sufijo que tiene una cruceta en el combo del plano de GUI
    ''' </summary>
    ''' <remarks></remarks>
    Public SUFIJOS_CRUCETA() As String = {"Crucetas atirantadas", "Crucetas planas"}

    ''' <summary>
    ''' Valor con el declaramos el tipo de sujección en la tabla SUJECCIONES
    '''  Son valores:
    '''      - Monolítico
    '''      - Tetrabloque (Bipersonal, Tripersonal)
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPOS_SUJECION() As String = {"Monolitico", "Tetrabloque"}

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo ha cumplido con todas las condiciones de cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_ELEGIR_APOYO_OK As System.Drawing.Color = System.Drawing.Color.Green

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo ya ha esta elegido
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_ELEGIR_APOYO_YA_ELEGIDO As System.Drawing.Color = System.Drawing.Color.Blue

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo ya ha esta elegido
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_ELEGIR_APOYO_EXISTENTE As System.Drawing.Color = System.Drawing.Color.Orange

    ''' <summary>
    ''' Esta constante es la que nos determina el color de la fuente cuando el apoyo no ha cumplido con alguna condición de cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Public COLOR_TEXTO_ELEGIR_APOYO_ERROR As System.Drawing.Color = System.Drawing.Color.Red

    '''*******************************************************************************************************************************************************
    ''' Estas constantes son para los combobox de Elegir apoyos
    '''*******************************************************************************************************************************************************

    Public Const DIRECTORIO_ARCHIVO_APOYOS As String = "Apoyos"

    ''' <summary>
    ''' Distintas familias de apoyos que hay
    '''   Las que hay ahora:
    '''      - RU ATORNILLADO
    '''      - RU SOLDADO
    ''' </summary>
    ''' <remarks></remarks>
    Public FAMILIA_ELEGIR_TIPOS_CRUCETAS() As String = {"RU ATORNILLADO", "RU SOLDADO"}

    ''' <summary>
    ''' This array has three entries, while SUFIJOS_CRUCETA has two. The first two follow the
    ''' same order ("Atirantadas" with "Crucetas atirantadas", "Planas" with "Crucetas planas").
    ''' "Ambas" at index 2 has no counterpart there, so index 2 from this array is outside the
    ''' bounds of SUFIJOS_CRUCETA.
    ''' </summary>
    Public TIPOS_CRUCETAS() As String = {"Atirantadas", "Planas", "Ambas"}

    '*******************************************************************************************************************************************************
    ''' CONSTANTES GENERADOR PLANOS PERFILES
    '''*******************************************************************************************************************************************************
    ''' <summary>
    ''' Fondo de pantalla
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_FONDO_GUI_PLANO_GENERADO As String = "0:0:0"

    ''' <summary>
    ''' Distancia mínima entre los distintos planos que se generan (A y C)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_MINIMA_ENTRE_PLANOS As Double = 200

    ''' <summary>
    ''' Distancia mínima entre los la planta original y el plano del perfil que se genera
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_MINIMA_ENTRE_PLANTAORIGINAL_Y_PERFIL As Double = 5000

    ''' <summary>
    ''' Color de los apoyos en los planos generados
    ''' ¿Nomenclatura apoyos? (Finalmente al poder cambiar el tipo del fichero .dwg por favor, no sobre escribir sino cambiarle el nombre, el generador de planos no genera apoyos en planta por tanto solo tenemos 'COLOR_APOYOS_PLANTA')
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_APOYO_PLANO_GENERADO_PLANTA As Integer = 2

    ''' <summary>
    ''' Capas de los apoyos, puntos topográficos, nomenclatura de la cruz, catenarias y bola de la línea
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_APOYO_PLANO_GENERADO_PERFIL As Integer = 7 'BLANCO

    ''' <summary>
    ''' This matches COLOR_APOYO_PLANO_GENERADO_PERFIL, which is also 7 and marked white there.
    ''' They are separate constants.
    ''' </summary>
    Public Const COLOR_DENOM_CRUZ_PLANO_GENERADO As Integer = 7

    ''' <summary>
    ''' Capa para la catenaria en los planos generados
    ''' </summary>
    Public Const COLOR_CATENARIA_PLANO_GENERADO As Integer = &HF7
    ''' <summary>
    ''' Worked value: REJILLA_X_BANDERA_ANGULO (1) × 100 = 100. It is computed once when the
    ''' module initialises. Because it is a Public field and not a Const, any code can reassign
    ''' it. A change to REJILLA_X_BANDERA_ANGULO only takes effect here on the next build.
    ''' </summary>
    Public DESP_X_APOYO_ANG_PLANO_GEN_INICIAL As Double = REJILLA_X_BANDERA_ANGULO * 100
    ''' <summary>
    ''' This must stay below DESP_X_APOYO_ANG_PLANO_GEN_INICIAL, because module fields
    ''' initialise in declaration order. Declared above it, this would read 0 instead of 100.
    ''' Both are Doubles, so this holds its own copy, and changing this working value later
    ''' leaves the initial field at 100.
    ''' </summary>
    Public DESP_X_APOYO_ANG_PLANO_GEN As Double = DESP_X_APOYO_ANG_PLANO_GEN_INICIAL

    ''' <summary>
    ''' Son constantes para el enunciado y la guitarra del plano de perfil
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_X_ENUNCIADO As Double = 125
    ''' <summary>
    ''' LONG_X_ENUNCIADO plus both separations (75 + 10 + 40) equals DIST_X_ENUNCIADO, 125.
    ''' Changing any one of the four values breaks that equality.
    ''' </summary>
    Public Const LONG_X_ENUNCIADO As Double = 75
    ''' <summary>
    ''' 10 is the first of the two separations that make up the 125 of DIST_X_ENUNCIADO together
    ''' with LONG_X_ENUNCIADO.
    ''' </summary>
    Public Const DIST_X_SEPARACION_ENUNCIADO_1 As Double = 10
    ''' <summary>
    ''' 40 is the second separation. With 75 and 10, it completes the 125 of DIST_X_ENUNCIADO.
    ''' </summary>
    Public Const DIST_X_SEPARACION_ENUNCIADO_2 As Double = 40

    ''' <summary>
    ''' Esta constante es para definir la distancia que se separara la guitarra a límites de la anchura del papel
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEPARACION_GUITARRA_PLANOS As Double = 0

    ''' <summary>
    ''' Esta constante es la que nos determina que distancia entre las lineas de los recuadros en la parte superior de los planos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_ENTRE_LINEAS As Double = 5

    ''' <summary>
    ''' Esta constante habra que mirar a ver si la capa de guitarra es la nuestra o no
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_BORDE As Integer = 7

    ''' <summary>
    ''' Esta constante es para el número total de líneas horizontales del recuadro de la Guitarra que se ve en los planos de arriba
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_LINEAS_GUITARRA As Integer = 33

    ''' <summary>
    ''' Esta constante es la que nos determina la separacion horizontal del texto con su línea (izquierda o derecha del recuadro) en las casillas de autor, notas y revisión
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEPARACION_H_TEXTO_CON_BORDE As Double = 5

    ''' <summary>
    ''' Esta constante es la que nos determina la separacion vertical del texto con su línea (izquierda o derecha del recuadro) en las casillas de autor, notas y revisión
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEPARACION_V_TEXTO_CON_BORDE As Double = 1.3

    ''' <summary>
    ''' Esta constante es la que nos determina la separacion horizontal del texto con su línea vertical
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEPARACION_H_TEXTO_CON_BORDE_LIN_VERT As Double = 3.5

    ''' <summary>
    ''' Esta constante es la que nos determina la separacion vertical del texto con su línea vertical
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEPARACION_V_TEXTO_CON_BORDE_LIN_VERT As Double = 2

    ''' <summary>
    ''' Número de filas / líneas que ocupa toda la información del conductor (para el recuadro derecho e izquierdo)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_LINEAS_DATOS_CONDUCTOR As Integer = 18

    ''' <summary>
    ''' Número de filas / líneas que ocupa toda la información del conductor (para el recuadro derecho e izquierdo)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ANCHO_COLUMNA_DATOS_CONDUCTOR As Integer = 23

    ''' <summary>
    ''' Distancia de separación entre la denominación del apoyo y los datos del conductor
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DIST_SEPARACION_DENOM_APOYO_Y_DATOS_CONDUCTOR As Integer = 10

    ''' <summary>
    ''' Número de filas (valores a insertar de temperatura) en la tabla de tendidos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NUM_FILAS_TENDIDOS_PLANOS As Integer = 12

    ''' <summary>
    ''' La temperatura inicial de la tabla de tendidos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VALOR_INICIAL_TEMP_TENDIDO_PLANOS As Double = -5

    ''' <summary>
    ''' Cada valor en la tabla de tendidos incrementa en 5º la temperatura
    ''' </summary>
    ''' <remarks></remarks>
    Public Const INCREMENTO_TEMP_TENDIDOS_PLANOS As Double = 5

    ''' <summary>
    ''' Esta constante es para dibujar el KM en la planta del plano a generar
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RADIO_KM As Double = 1
    ''' <summary>
    ''' 2 is twice RADIO_KM (1), which is the diameter of a circle of that radius.
    ''' </summary>
    Public Const LON_LINEA_KM As Double = 2

    '*******************************************************************************************************************************************************
    ''' FIN CONSTANTES GENERADOR PLANOS PERFILES
    '''*******************************************************************************************************************************************************

    '*******************************************************************************************************************************************************
    ''' Para copiar los distintos planos
    '''*******************************************************************************************************************************************************

    Public Const CAPA_GUITARRA As String = "Guitarra" & DIST_CAPAS
    ''' <summary>
    ''' Like the other layer names in this group, it ends with DIST_CAPAS ("__ptw_"), so the
    ''' full name here is "Perfil__ptw_". A layer name without the suffix would not carry the
    ''' application's mark.
    ''' </summary>
    Public Const CAPA_GUITARRA_PERFIL As String = "Perfil" & DIST_CAPAS
    ''' <summary>
    ''' The full name is "Tablas tendidos__ptw_". The space before the suffix is part of the
    ''' name.
    ''' </summary>
    Public Const CAPA_GUITARRA_TABLAS As String = "Tablas tendidos" & DIST_CAPAS

    ''' <summary>
    ''' Es la capa DE_SA_CCC con la que dibujamos cada tramo de catenaria en la planta al importar (Catenaria_planta y su identificador
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_CATENARIAS_PERFIL As String = "Catenarias perfil" & DIST_CAPAS

    ''' <summary>
    ''' Es la capa DE_SA_CCC con la que dibujamos cada tramo de catenaria en la planta al importar (Catenaria_planta y su identificador
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_CATENARIAS_PLANTA As String = "Catenarias planta" & DIST_CAPAS
    ''' <summary>
    ''' The full name is "K catenarias__ptw_".
    ''' </summary>
    Public Const CAPA_GUITARRA_TEXTO_CATENARIAS As String = "K catenarias" & DIST_CAPAS
    ''' <summary>
    ''' This is written without an accent ("minima"), unlike "Linea mínima distancia" below it.
    ''' Any lookup by this name has to use exactly this spelling.
    ''' </summary>
    Public Const CAPA_GUITARRA_ALTURA_MINIMA As String = "Altura minima" & DIST_CAPAS

    ''' <summary>
    ''' Es la capa DE_APO-ELI_CCC con la que dibujamos cada tramo de catenaria en la planta al importar (Apo_ELI_planta y su identificador
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_APOYOS As String = "Apoyos" & DIST_CAPAS

    ''' <summary>
    ''' Esta capa es la que va a ir en los planos generados en perfil denominada DE_APO-DenoM_CCC para insertar el denominador de los apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_DENOMINACION_APOYOS As String = "Denominación apoyos" & DIST_CAPAS

    ''' <summary>
    ''' Linea mínima distancia__ptw_
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_LIN_MIN_DIST As String = "Linea mínima distancia" & DIST_CAPAS

    ''' <summary>
    ''' Traza de la planta__ptw_
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CAPA_GUITARRA_TRAZA As String = "Traza Planta" & DIST_CAPAS

    ''' <summary>
    ''' Atención a estas constantes
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DISTANCIA_SELECCIONAR_ENTIDADES_TRAMO As Double = 150
    ''' <summary>
    ''' The shift is -125000 in x. Y_COORD_DESP_TRAMO is 0, so the displacement runs along the x
    ''' axis only.
    ''' </summary>
    Public Const X_COORD_DESP_TRAMO As Double = -125000
    Public Const Y_COORD_DESP_TRAMO As Double = 0
    ''' <summary>
    ''' Worked value: ALTURA_BANDERA_ANGULO (2) / 2 = 1. Both operands are Consts, so the
    ''' division is fixed at compile time. Changing the flag height also changes this margin, by
    ''' half as much.
    ''' </summary>
    Public Const MARGEN_RECTANGULO_SELECCIONAR_TRAMO As Double = ALTURA_BANDERA_ANGULO / 2 'rectangulo validez desplazamiento
    ''' <summary>
    ''' This uses the same figure, 1000, as VANO_MAXIMO_CATENARIA and
    ''' DISTANCIA_MAX_APOYO_VIRTUAL_MODO_TANGENTE. It is an Integer and an independent constant,
    ''' so changing one of them leaves this value as it is.
    ''' </summary>
    Public Const MAX_DISTANCIA_ENTRE_TRAMOS_PLANTA As Integer = 1000 'Cuanto pueden estar separados 2 tramos
    ''' <summary>
    ''' As a maximum, 16 caps the number of selection rounds for a tramo, so a search that keeps
    ''' finding nothing still ends.
    ''' </summary>
    Public Const MAX_ITERACCIONES_SEL_ENTIDADES_TRAMO As Integer = 16

    '*******************************************************************************************************************************************************
    ''' FIN DE COPIAR LOS PLANOS
    '''*******************************************************************************************************************************************************

    '*******************************************************************************************************************************************************
    ''' Para la conexión con servidores WMS  externos (elección)
    '''*******************************************************************************************************************************************************

    ''' <summary>
    ''' Declaramos el nombre de la entidad por si no hay servidor, un nombre por defecto a elegir y para el nodo el nombre del propio nodo de nuestra clase ServidorSIG
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMS_NO_SERVER As String = "Ninguno seleccionado"
    ''' <summary>
    ''' The element names inside this file are the ones listed in NODOS_LISTADO_SERVIDORES_SIG:
    ''' "listaServidores", "servidor", "direccion" and "nombre". Renaming one in the file
    ''' requires the same change in that array.
    ''' </summary>
    Public Const WMS_XML_SERVIDORES As String = "servidoresSIG.xml"
    '*******************************************************************************************************************************************************
    ''' Fin para la conexión con servidores WMS  externos
    '''*******************************************************************************************************************************************************

End Module
