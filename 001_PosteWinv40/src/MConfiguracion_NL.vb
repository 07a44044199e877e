Option Compare Text
Option Explicit On
Option Strict On


''' <summary>
''' 	Módulo para almacenar campos de configuración de la aplicación.
''' </summary>
''' <remarks></remarks>
Module MConfiguracion_NL

    ''' <summary>
    ''' |DataDirectory| is replaced at run time with the application's data directory, so the .mdb
    ''' file has to be there. The Jet 4.0 OLE DB provider only loads in a 32-bit process.
    ''' </summary>
    Public Const CONFIG_SGBD_NL As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\DBMS_Evravel_NL.mdb;Persist Security Info=True;Jet OLEDB:Database Password=<DB_PASSWORD>"
    Public Const NOMBRE_FICH_PARAM_CALCULO_NL As String = "Parámetros de cálculo.datu"
    ''' <summary>
    ''' Extensions are stored without the dot. The file dialog filters APP_MSG_4 to APP_MSG_6 repeat
    ''' them, so change both together.
    ''' </summary>
    Public Const EXTENSION_FICH_CONDUCTORES_NL As String = "aicu"
    Public Const EXTENSION_FICH_AISLADORES_NL As String = "aiau"
    Public Const EXTENSION_FICH_PARAM_CALCULO_NL As String = "aipcu"
    ''' <summary>
    ''' Diameter threshold in mm, matching the "Diámetro exterior (mm)" unit of the conductor table.
    ''' </summary>
    Public Const VALOR_CORTE_DIAMETRO_CABLE_CLIMA_NL As Double = 16
    ''' <summary>
    ''' Must stay negative so it cannot be mistaken for a real tense. Callers compare against this
    ''' exact value.
    ''' </summary>
    Public Const TENSE_NO_ENCONTRADO As Double = -1 ' El archivo DLL devuelve -1 si no lo ha encontrado.
    ''' <summary>
    ''' Kept apart from TENSE_NO_ENCONTRADO (-1) so that "not found" and "recalculate" are told
    ''' apart.
    ''' </summary>
    Public Const RECALCULAR_TENSE_DE_NO_LINEAL_A_LINEAL As Double = -2
    Public Const EPSILON_NO_ENCONTRADO As Double = -1 ' El archivo DLL devuelve -1 si no lo ha encontrado.

	''' <summary>
	''' Tipos en el desplegable (combobox) de tipo cables de los criterios de tracción en el menú
	''' Parámetros de Cálculo del PosteWin. NOTA: Son string y no enum activo porque así se recupera
	''' el último tipo seleccionado de la BBDD.
	''' </summary>
	Public DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION As String() = {"TODOS", "CONDUCTORES", "HILOS TIERRA"}

    Public Const NUM_CONDICIONES_COND_CLIMA_DESPUES_DE_CARGA_NL As Integer = 5
    Public Const NUM_CONDICIONES_FLECHA_NL_POR_ZONA As Integer = 5

#Region " Estructuras de la torre (parámetros cálcilo ) "

    ''' <summary>
    ''' Funciones apoyos para NL
    ''' </summary>
    ''' <remarks></remarks>
    Public FUNCIONES_APOYOS_NL As String() = {"Suspensión", "Amarre"}

    Public CONDICIONES_CABLE_NL As String() = {"Inicial", "Despues de fluencia", "Después de carga"}

#End Region ' Estructuras de la torre (parámetros cálcilo )


#Region " Cantones "

    Public Const DATATABLE_CONDUCTORES_NL As String = "Conductores_NL"
    Public Const EXTENSION_FICH_PROYECTO_NL As String = "pnl"

    ''' <summary>
    ''' Campos para NL
    ''' </summary>
    ''' <remarks></remarks>
    Public CAMPOS_TABLA_CANTONES_NL As String() = {"Cantón", "AP. Or.-Fin", "Zona", "Cable disponible", "Cond. Clima", "Cond. Cable", "Tense", ""}

#End Region ' Cantones

#Region " Criterios de carga "

	''' <summary>
	''' % Carga de rotura, V.A. (Valor Absouto) ó  Cte. catenaria
	''' </summary>
	''' <remarks></remarks>
	Public TIPOS_TENSE_CRITERIOS_TRACCION As String() = {"% Carga de rotura", "V.A.", "Cte. catenaria"}

	Public Const ANCHO_COLUMNAS_LISTADO_CANTONES As Integer = 100

#Region " Condiciones de carga en las estructuras "

	Public DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS As String() = {"Perpendicular a todo", "Bisectriz", "Perpendicular al vano anterior", "Perpendicular al vano posterior", "Perpendicular al vano derivación"}

	Public AJUSTE_CABLES_CRITERIOS_CARGAS As String() = {"SÍ", "NO"}

	Public SE_APLICA_A_CRITERIOS_CARGAS As String() = {"Vano anterior", "Vano posterior", "Todos vanos", "Vano más tensado", "Vano menos tensado", "Vano derivación"}

	Public TIPO_AJUSTE_CRITERIOS_CARGAS As String() = {"% de tracción horizontal", "Rotura de conductor", "Agregar carga vertical", "Agregar carga longitudinal", "Agregar carga transversal"}

#End Region ' Condiciones de carga en las estructuras

#Region " Cargas en estructuras "

	''' <summary>
	''' Same texts as DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION. These selections are stored as
	''' text, so renaming an entry stops saved choices from being found again.
	''' </summary>
	Public DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS As String() = {"TODOS", "CONDUCTORES", "HILOS TIERRA"}

	''' <summary>
	''' Appended to the name of a cloned entry, e.g. "Carga A" becomes "Carga A-copia".
	''' </summary>
	Public Const ANADIR_DENOM_CLONADO_CARGAS_ESTRUCTURAS As String = "-copia"

#End Region ' Cargas en estructuras

#End Region ' Criterios de carga

#Region " Gráficas en informes "

	''' <summary>
	''' Together with the min and max below, the graph has 61 epsilon points: 0, 0.01, ... 0.6.
	''' </summary>
	Public Const INC_INTERVALO_EPSILON_GRAFICA_CABLE As Double = 0.01
	Public Const MIN_INTERVALO_EPSILON_GRAFICA_CABLE As Double = 0
	Public Const MAX_INTERVALO_EPSILON_GRAFICA_CABLE As Double = 0.6

#End Region ' Gráficas en informes

#Region " Informes WEB"

	'''<summary>
	''' Identificador de la página web que se mostrará con el informe de la plantilla.
	'''</summary>
	Public Const PAGINA_WEB_INFORMES As String = "Postewin_{0}.html"

	Public Const ITEM_1_POPUP_WEB As String = "Seleccionar todo"
	Public Const ITEM_2_POPUP_WEB As String = "Copiar"

#End Region ' Informes WEB

#Region "Propiedades extras a la propiedad Tag"

	''' <summary>
	''' Several tower types are joined into one Tag string with this character, so a tower type name
	''' must not contain a comma.
	''' </summary>
	Public Const DELIMITADOR_TIPOS_TORRE_EN_CARGAS_ESTRUCTURAS As Char = ","c

#End Region 'Propiedades extras a la propiedad Tag

#Region " Criterios de Tracción (Parámetros de cálculo)"

	''' <summary>
	''' {0} takes a diameter threshold, e.g. 16 gives "D&lt;=16" and "D&gt;16". The two columns
	''' together cover every diameter, with the limit itself on the first.
	''' </summary>
	Public NOMBRE_COLUMNAS_EDITABLES_CLIMAS As String() = {"Presión viento (daN/m^2) conductor (D<={0})",
													   "Presión viento (daN/m^2) conductor (D>{0})"}

#End Region 'Criterios de Tracción (Parámetros de cálculo)

	''' <summary>
	''' Column headings in this order; the flag "HilosInt_Ext_Diferentes" sits between the
	''' outer-wire and inner-wire groups.
	''' </summary>
	Public TABLA_CONDUCTORES_CAMPOS_NL As String() = {"ID", "Nombre", "Tipo", "Sección (mm²)", "Diámetro exterior (mm)", "Peso unitario (kg/m)",
													  "Carga de rotura (daN)", "Referencia temperatura (º)",
													  "Hilo Ext Mód Elasticidad (daN/mm²)", "Hilo Ext Coef Dil Térmica (ºCe-1x10e-6)",
													  "Hilos Ext Esf_Def A0", "Hilos Ext Esf_Def A1", "Hilos Ext Esf_Def A2",
													  "Hilos Ext Esf_Def A3", "Hilos Ext Esf_Def A4",
													  "Hilos Ext Fluencia C0", "Hilos Ext Fluencia C1", "Hilos Ext Fluencia C2",
													  "Hilos Ext Fluencia C3", "Hilos Ext Fluencia C4",
													  "HilosInt_Ext_Diferentes", "Hilos Int Mód Elasticidad (daN/mm²)",
													  "Hilos Int Coef Dil Térmica (ºCe-1x10e-6)",
													  "Hilos Int Esf_Def B0", "Hilos Int Esf_Def B1", "Hilos Int Esf_Def B2",
													  "Hilos Int Esf_Def B3", "Hilos Int Esf_Def B4",
													  "Hilos Int Fluencia D0", "Hilos Int Fluencia D1", "Hilos Int Fluencia D2",
													  "Hilos Int Fluencia D3", "Hilos Int Fluencia D4"}
End Module
