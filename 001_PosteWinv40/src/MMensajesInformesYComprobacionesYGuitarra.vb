' Holds the Spanish user-facing texts of the program as string constants, grouped into one nested
' class per check screen or report: line-calculation checks, support-selection checks, sags and
' tensions, loads, calculation conditions, supports, loads on special supports, selected supports
' and drawing generation. Every class holds only Const members, so callers read them through the
' class name, e.g. APP_MSG_INFORME_APOYOS.APP_MSG_1, with no instance and no state. Many texts
' carry composite-format items such as {0} and {1}, which the caller must fill by index before
' display. Several texts embed vbNewLine or vbTab so that one string lays out a stacked header or
' an aligned block. Option Compare Text makes string comparisons written in this file
' case-insensitive, but it does not affect comparisons made elsewhere on these constants.
Option Compare Text

''' <summary>
''' Members of a VB module are promoted to the enclosing namespace, so the nested classes below can
''' be named without the module prefix.
''' </summary>
Module MMensajesInformesYComprobacionesYGuitarra

#Region "Comprobaciones"

#Region "Calculo Linea"
    ''' <summary>
    ''' Texts for the line-calculation check list: a heading, three severity words, per-support
    ''' lines and closing summaries.
    ''' </summary>
    Public NotInheritable Class APP_MSG_COMPROBACIONES_CALCULO_LINEA
        Public Const APP_MSG_1 As String = "COMPROBACIONES :"
        Public Const APP_MSG_2 As String = "O.K."
        Public Const APP_MSG_3 As String = "ADVERTENCIA"
        Public Const APP_MSG_4 As String = "ERROR"
        ''' <summary>
        ''' {0} takes the support identifier, so each per-support line can begin with the support
        ''' and an arrow before its status or message.
        ''' </summary>
        Public Const APP_MSG_5 As String = "Apoyo {0} == > "

        Public Const APP_MSG_7 As String = "AHORCADO"
        ''' <summary>
        ''' The heading for a hung support is followed by remedy texts: APP_MSG_9 takes a height in
        ''' metres, APP_MSG_10 has no item, and APP_MSG_11 takes a counterweight in kg.
        ''' </summary>
        Public Const APP_MSG_8 As String = "Apoyo AHORCADO. Posibles soluciones :"
        Public Const APP_MSG_9 As String = "Subir la altura a {0} (m)."
        Public Const APP_MSG_10 As String = "Pasar apoyo amarre o anclaje."
        Public Const APP_MSG_11 As String = "Poner contrapeso a {0} (Kg)."

        Public Const APP_MSG_12 As String = "Existen catenarias anteriores que no respetan las distancias."
        Public Const APP_MSG_13 As String = "Existen catenarias posteriores que no respetan las distancias."

        ''' <summary>
        ''' Each of APP_MSG_14 to APP_MSG_17 takes two values in order: {0} is the value found and
        ''' {1} the limit it is compared with, both in metres.
        ''' </summary>
        Public Const APP_MSG_14 As String = "La distancia mínima entre fases con el apoyo siguiente es {0} (m) que es menor que {1} (m)."
        Public Const APP_MSG_15 As String = "La distancia mínima en mitad del vano es {0} (m) que es mayor que {1} (m)."

        Public Const APP_MSG_16 As String = "La separación mínima entre fases con el apoyo siguiente es {0} (m) que es menor que {1} (m)."
        Public Const APP_MSG_17 As String = "La separación mínima en mitad del vano es {0} (m) que es menor que {1} (m)."

        ''' <summary>
        ''' These two state the compliant case ("mayor o igual"). Apart from the comma, their
        ''' wording matches APP_MSG_14 and APP_MSG_15, so edits to one pair should keep the two
        ''' pairs parallel.
        ''' </summary>
        Public Const APP_MSG_18 As String = "La distancia mínima entre fases, con el apoyo siguiente es {0} (m) que es mayor o igual que {1} (m)."
        Public Const APP_MSG_19 As String = "La distancia mínima en mitad del vano, es {0} (m) que es mayor o igual que {1} (m)."

        Public Const APP_MSG_20 As String = "No se cumplen las distancias mínimas entre fases debido al abaniqueo de conductores."
        Public Const APP_MSG_21 As String = "No se respetan las distancias mínimas con los cruzamientos."
        Public Const APP_MSG_22 As String = "No se respeta la distancia mínima con los apoyos laterales."


        ''' <summary>
        ''' Closing summary lines: one for errors, one for warnings and one for a clean run.
        ''' </summary>
        Public Const APP_MSG_23 As String = "EXISTEN ERRORES."
        Public Const APP_MSG_24 As String = "EXISTEN ADVERTENCIAS."
        Public Const APP_MSG_25 As String = "TODO O.K.  :) !."

        Public Const APP_MSG_26 As String = "Revisar condiciones de cálculo para otras posibles soluciones."
    End Class
#End Region

#Region "Elegir Apoyos"
    ''' <summary>
    ''' Texts for the support-selection check list. APP_MSG_4 repeats the "Apoyo {0} == &gt; "
    ''' per-support prefix used in the calculation checks.
    ''' </summary>
    Public NotInheritable Class APP_MSG_COMPROBACIONES_ELEGIR_APOYOS
        Public Const APP_MSG_1 As String = "COMPROBACIONES :"
        Public Const APP_MSG_2 As String = "O.K."
        Public Const APP_MSG_3 As String = "No encuentro apoyo. Consultar con Evravel S.L."
        Public Const APP_MSG_4 As String = "Apoyo {0} == > "

        ''' <summary>
        ''' {0} is the only item, filled with the reason the support is left as it is.
        ''' </summary>
        Public Const APP_MSG_5 As String = "No será modificado {0}"
        Public Const APP_MSG_6 As String = "Existente."

        Public Const APP_MSG_7 As String = "TODO O.K.  :) !."
        Public Const APP_MSG_8 As String = "EXISTEN ERRORES."
    End Class
#End Region

#End Region

#Region "Informe Flechas y Tensiones"
    ''' <summary>
    ''' Labels and table headers for the sags-and-tensions report. APP_MSG_2 fixes the units in
    ''' which its numbers are read.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_FLECHAS_Y_TENSIONES
        Public Const APP_MSG_1 As String = "FLECHAS Y TENSIONES"
        Public Const APP_MSG_2 As String = "Tenses en daN. Flechas en metros. Vanos en metros. Cs es la relación entre la carga de rotura del cable y su tracción máxima."
        ''' <summary>
        ''' APP_MSG_3_1 and APP_MSG_3_2 are parallel seven-line columns: line n of the labels pairs
        ''' with line n of the values, which holds item {n-1}. For example, the third label "Carga
        ''' de Rotura" pairs with "{2} daN". Adding or reordering a line in one string without the
        ''' other misaligns every row after it.
        ''' </summary>
        Public Const APP_MSG_3_1 As String = "Sección" & vbNewLine & _
                                                        "Peso" & vbNewLine & _
                                                        "Carga de Rotura" & vbNewLine & _
                                                        "Coef. Dilatación" & vbNewLine & _
                                                        "Módulo Elasticidad" & vbNewLine & _
                                                        "Diámetro aparente" & vbNewLine & _
                                                        "Viento sobre conductor"
        ''' <summary>
        ''' Item order must match the order of the arguments passed by the caller: section, weight,
        ''' breaking load, expansion coefficient, elastic modulus, apparent diameter, wind load.
        ''' </summary>
        Public Const APP_MSG_3_2 As String = "{0} mm²" & vbNewLine & _
                                            "{1} Kg/m" & vbNewLine & _
                                            "{2} daN" & vbNewLine & _
                                            "{3} 1/ºC" & vbNewLine & _
                                            "{4} daN/mm²" & vbNewLine & _
                                            "{5} mm" & vbNewLine & _
                                            "{6} daN/m"

        ''' <summary>
        ''' {0} is put in front of the fixed words "Flechas y Tensiones" to form the report title.
        ''' </summary>
        Public Const APP_MSG_4 As String = "{0} Flechas y Tensiones"
        ''' <summary>
        ''' Zone names A, B and C, plus a user-defined zone.
        ''' </summary>
        Public Const APP_MSG_5 As String = "Zona A"
        Public Const APP_MSG_6 As String = "Zona B"
        Public Const APP_MSG_7 As String = "Zona C"
        Public Const APP_MSG_8 As String = "Zona USUARIO"
        Public Const APP_MSG_9 As String = "A. Ini."
        Public Const APP_MSG_10 As String = "A. Fin."
        Public Const APP_MSG_11 As String = "Vano"
        Public Const APP_MSG_12 As String = "Regul."
        ''' <summary>
        ''' One-letter column headers for tension (daN) and sag (m), as given in the units line
        ''' APP_MSG_2.
        ''' </summary>
        Public Const APP_MSG_13 As String = "T"
        Public Const APP_MSG_14 As String = "F"
        Public Const APP_MSG_15 As String = "ZONA"
        ''' <summary>
        ''' The wide internal spacing is part of the text and sets how the header looks.
        ''' </summary>
        Public Const APP_MSG_16 As String = "CONDICIONES    EN    ZONA    "
        Public Const APP_MSG_17 As String = "Cs"
        Public Const APP_MSG_18 As String = "T-int"
        Public Const APP_MSG_19 As String = "T-ext"
        Public Const APP_MSG_20 As String = "Sin título"
        Public Const APP_MSG_21 As String = "###"
    End Class
#End Region

#Region "Esfuerzos"
    ''' <summary>
    ''' Legend and column headers for the load report. Each legend line in APP_MSG_2 is an
    ''' abbreviation, a tab and its meaning, and the abbreviations match the header texts from
    ''' APP_MSG_6 to APP_MSG_21.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_ESFUERZOS
        Public Const APP_MSG_1 As String = "Esfuerzo Total"
        Public Const APP_MSG_2 As String = "Hu- " & vbTab & "Altura útil del apoyo" & vbNewLine & _
                                                        "L- " & vbTab & "Esfuerzo longitudinal del cable" & vbNewLine & _
                                                        "T- " & vbTab & "Esfuerzo transversal del cable" & vbNewLine & _
                                                        "H- " & vbTab & "Esfuerzo horizontal del cable" & vbNewLine & _
                                                        "V- " & vbTab & "Esfuerzo vertical del cable" & vbNewLine & _
                                                        "d- " & vbTab & "Distancia entre fases" & vbNewLine & _
                                                        "FT- " & vbTab & "Esfuerzo horizontal total" & vbNewLine & _
                                                        "Cs- " & vbTab & "Coeficiente de seguridad" & vbNewLine & _
                                                        "α- " & vbTab & "Ángulo desvio de la cadena" & vbNewLine & _
                                                        "Dm- " & vbTab & "distancia mínima a masa"
        ''' <summary>
        ''' Explains the two hypothesis-4 rows, 4ªA and 4ªB, that are listed in APP_MSG_24.
        ''' </summary>
        Public Const APP_MSG_3 As String = "La hipótesis 4ªA refleja las cargas cuando hay rotura de esa fase. La 4ªB las cargas cuando la fase no está rota."
        Public Const APP_MSG_4 As String = "Esfuerzo total"
        Public Const APP_MSG_5 As String = "Sin título"
        ''' <summary>
        ''' Leading spaces and embedded line breaks stack each header over several lines inside one
        ''' cell. Trimming them changes the layout.
        ''' </summary>
        Public Const APP_MSG_6 As String = "    Poste" & vbNewLine & vbNewLine & "    Hu(m)"
        Public Const APP_MSG_7 As String = "    Función" & vbNewLine & "    Segurid." & vbNewLine & "       Zona"
        ''' <summary>
        ''' A three-line angle header whose two items fill the second and third lines.
        ''' </summary>
        Public Const APP_MSG_8 As String = " Ángulo" & vbNewLine & "  {0}" & vbNewLine & "  {1}"
        Public Const APP_MSG_9 As String = vbNewLine & "  Hip"
        Public Const APP_MSG_10 As String = vbNewLine & "      Cs"
        Public Const APP_MSG_11 As String = "  L (daN)"
        Public Const APP_MSG_12 As String = "  T (daN)"
        Public Const APP_MSG_13 As String = "  H (daN)"
        Public Const APP_MSG_14 As String = "  V (daN)"
        ''' <summary>
        ''' These four headers have the same text as APP_MSG_11 to APP_MSG_14 but are separate
        ''' constants, so editing one set leaves the other unchanged.
        ''' </summary>
        Public Const APP_MSG_15 As String = "  L (daN)"
        Public Const APP_MSG_16 As String = "  T (daN)"
        Public Const APP_MSG_17 As String = "  H (daN)"
        Public Const APP_MSG_18 As String = "  V (daN)"
        Public Const APP_MSG_19 As String = vbNewLine & "    d (m)"
        Public Const APP_MSG_20 As String = "      α(º)" & vbNewLine & vbNewLine & "   Dm(m)"
        Public Const APP_MSG_21 As String = "  TOTAL" & vbNewLine & vbNewLine & " FT (daN)"
        ''' <summary>
        ''' Both group headers take one count {0} on their second line: the number of phases or the
        ''' number of earth wires.
        ''' </summary>
        Public Const APP_MSG_22 As String = " F A S E S  " & vbNewLine & "  {0}  fases "
        Public Const APP_MSG_23 As String = "  H I L O     T I E R R A  " & vbNewLine & "{0}  hilo tierra"
        ''' <summary>
        ''' Five hypothesis labels, one per line, in the order 1ª, 2ª, 3ª, 4ªA, 4ªB.
        ''' </summary>
        Public Const APP_MSG_24 As String = "1ª" & vbNewLine & "2ª" & vbNewLine & "3ª" & vbNewLine & "4ªA" & vbNewLine & "4ªB"
        Public Const APP_MSG_25 As String = "Desv."
        Public Const APP_MSG_26 As String = "Comp."
        Public Const APP_MSG_27 As String = " ºSex."
        Public Const APP_MSG_28 As String = " ºCen."
        Public Const APP_MSG_29 As String = "Zona "
        Public Const APP_MSG_30 As String = "-ANG"
        ''' <summary>
        ''' Typed Char rather than String, so it can be passed where a single character is expected.
        ''' Its String counterpart is APP_MSG_32.
        ''' </summary>
        Public Const APP_MSG_31 As Char = "-"c
        Public Const APP_MSG_32 As String = "- - -"
        Public Const APP_MSG_33 As String = vbNewLine & "VER TABLA AUXILIAR DEL APOYO"
    End Class
#End Region

#Region "Informe Condiciones de Cálculo"
    ''' <summary>
    ''' Declared MustInherit instead of NotInheritable. Its constants are still shared, so they are
    ''' read through the class name in the same way.
    ''' </summary>
    Public MustInherit Class APP_MSG_INFORME_CONDICIONES_CALCULO
        ''' <summary>
        ''' {0} takes the wind speed in km/h.
        ''' </summary>
        Public Const APP_MSG_1 As String = "La velocidad del viento para el cálculo es de {0} Km/h."
        Public Const APP_MSG_2 As String = "Esfuerzos de 3º hipótesis aplicados en el eje del apoyo."
        Public Const APP_MSG_3 As String = "Esfuerzos de 3º hipótesis aplicados en puntas de crucetas."
        Public Const APP_MSG_4 As String = "Sin título"
    End Class
#End Region

#Region "Informe Apoyos"
    ''' <summary>
    ''' Labels for the per-support report: hypotheses, real distances, cross-arm dimensions,
    ''' foundations and ground data.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_APOYOS
        Public Const APP_MSG_1 As String = "Apoyo {0}"
        Public Const APP_MSG_2 As String = "Sin título"
        ''' <summary>
        ''' APP_MSG_3_1 takes the hypothesis number and its safety coefficient. APP_MSG_3_2 takes
        ''' the hypothesis number and what is broken.
        ''' </summary>
        Public Const APP_MSG_3_1 As String = "{0}ª Hip. (Cs={1})"
        Public Const APP_MSG_3_2 As String = "{0}ª Hip. Rot. {1}"
        Public Const APP_MSG_4 As String = "D. Fases Real (m) : {0}" & vbNewLine & "D. Masa Real (m) : {1}"
        ''' <summary>
        ''' Six items. Five are dimensions in metres, and {5} stands on its own last line with no
        ''' label.
        ''' </summary>
        Public Const APP_MSG_5 As String = "b (m) : {0}" & vbNewLine & "a (m) : {1}" & vbNewLine & "c (m) : {2}" & vbNewLine & "g (m) : {3} " & vbNewLine & "h (m) : {4}" & vbNewLine & "{5}"
        Public Const APP_MSG_6 As String = "Fundaciones"
        ''' <summary>
        ''' These foundation headings differ only in the type shown in brackets on the second line.
        ''' </summary>
        Public Const APP_MSG_7 As String = "Fundaciones" & vbNewLine & "(Monolíticas)"
        Public Const APP_MSG_8 As String = "Fundaciones" & vbNewLine & "(TetraBloque)"
        Public Const APP_MSG_9 As String = "a :    {0}" & vbNewLine & "h :    {1}"
        Public Const APP_MSG_10 As String = "b :    {0}" & vbNewLine & "H :    {1}" & vbNewLine & "c :    {2}"
        Public Const APP_MSG_11 As String = "Terreno"
        Public Const APP_MSG_12 As String = "K ( kg / cm ³ ) : {0}"
        ''' <summary>
        ''' Units are written with spaces around the slash and the exponent, and reports show them
        ''' exactly as written here.
        ''' </summary>
        Public Const APP_MSG_13 As String = "α (º) :    {0}" & vbNewLine & "σ ( kg / cm ² ) :    {1}"
        Public Const APP_MSG_14 As String = "Excavación (m ³) : {0}" & vbNewLine & "Ocupación (m ²)  : {1}" & vbNewLine & "Peso apoyo (kg)  : {2}"
    End Class
#End Region

#Region "Informe Esfuerzos sobre Apoyos Especiales"
    ''' <summary>
    ''' Labels for load reports on special supports. APP_MSG_6 to APP_MSG_8 are single-letter tags.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INF_AP_ESP
        Public Const APP_MSG_1 As String = "ESFUERZO SOBRE APOYO {0}"
        Public Const APP_MSG_2 As String = "NIVEL {0}"
        ''' <summary>
        ''' Two items joined by a hyphen after "C". APP_MSG_4 shows a single item in brackets.
        ''' </summary>
        Public Const APP_MSG_3 As String = "C {0}-{1}"
        Public Const APP_MSG_4 As String = "(C {0}) "
        Public Const APP_MSG_5 As String = "Sin título"

        Public Const APP_MSG_6 As String = "A"
        Public Const APP_MSG_7 As String = "D"
        Public Const APP_MSG_8 As String = "P"
    End Class
#End Region

#Region "Informe Apoyos Seleccionados"
    Public NotInheritable Class APP_MSG_INFORME_APOYOS_SELECCIONADOS
        ''' <summary>
        ''' Tab counts differ per line so the values line up: the short "Tensión : " label gets
        ''' three tabs, while the longer labels get one.
        ''' </summary>
        Public Const APP_MSG_1 As String = "Tensión : " & vbTab & vbTab & vbTab & "{0} KV" & vbNewLine & _
                                            "Nº Conductores : " & vbTab & "{1}" & vbNewLine & _
                                            "Nº Hilos Tierra : " & vbTab & "{2}"

        Public Const APP_MSG_2 As String = " Ángulo" & vbNewLine & "  {0}" & vbNewLine & "  {1}"

        Public Const APP_MSG_3 As String = "Desv."
        Public Const APP_MSG_4 As String = "Comp."
        Public Const APP_MSG_5 As String = " ºSex."
        Public Const APP_MSG_6 As String = " ºCen."
        Public Const APP_MSG_7 As String = "-ANG"
        Public Const APP_MSG_8 As String = "Zona "
        ''' <summary>
        ''' Char constant holding a space, whereas the load report's matching APP_MSG_31 holds '-'.
        ''' </summary>
        Public Const APP_MSG_9 As Char = " "c
        Public Const APP_MSG_10 As String = "- - -"
    End Class
#End Region

#Region "Informe Generar Planos"
    ''' <summary>
    ''' Row and block headings for the generated drawings: topography, supports, foundations, spans
    ''' and the tension-sag table.
    ''' </summary>
    Public NotInheritable Class APP_MSG_GENERAR_PLANOS
        Public Const H1 As String = "Estaciones"
        Public Const H2 As String = "Distancias"
        Public Const H3 As String = "Parciales (m)"
        Public Const H4 As String = "Al Origen (m)"
        Public Const H5 As String = "Cotas del terreno (m)"
        Public Const H6 As String = "Longitud de la línea en Km."
        Public Const H7 As String = "Num y long. de las parcelas"
        Public Const H8 As String = "Número"
        Public Const H9 As String = "Ángulo"
        Public Const H10 As String = "Sex."
        Public Const H11 As String = "Cent."
        Public Const H12 As String = "Desvio"
        Public Const H13 As String = "Comprendido"
        Public Const H14 As String = "Tipo"
        Public Const H15 As String = "Función"
        Public Const H16 As String = "Montaje"
        Public Const H17 As String = "Separación de fases"
        Public Const H18 As String = "Longitud de crucetas"
        Public Const H19 As String = "Separación crucetas"
        Public Const H20 As String = "Altura útil cruceta inferior"
        Public Const H21 As String = "Tipo de cadena - elementos"
        Public Const H22 As String = "Tipo"
        Public Const H23 As String = "Lado/diámetro (a/d)"
        Public Const H24 As String = "Profundidad (H)"
        Public Const H25 As String = "Altura zapata (h)"
        Public Const H26 As String = "Lado/diámetro zapata (b/D)"
        Public Const H27 As String = "Separación entre patas (c)"
        Public Const H28 As String = "Excavación"
        Public Const H29 As String = "Número"
        Public Const H30 As String = "Longitud"
        Public Const H31 As String = "Desnivel"
        Public Const H32 As String = "Número"
        Public Const H33 As String = "Const. catenaria"
        Public Const H34 As String = "Apoyo inicial y final"
        Public Const H35 As String = "Conductor utilizado"
        Public Const H36 As String = "Datos topográficos"
        Public Const H37 As String = "Apoyos"
        Public Const H38 As String = "Cimentación"
        Public Const H39 As String = "tación"
        Public Const H40 As String = "Vanos"
        Public Const H41 As String = "Vano de"
        Public Const H42 As String = "regulac."

        ''' <summary>
        ''' Headings for the tension-sag table. H44 and TABLA_TENDIDOS each take a start and an end
        ''' number as {0}-{1}.
        ''' </summary>
        Public Const H43 As String = "Tabla tensiones-flechas"
        Public Const H44 As String = "Tramo {0}-{1}"
        Public Const H45 As String = "Conductor/es : {0} ({1})"
        Public Const H46 As String = "Condición"
        Public Const H48 As String = "Ten. (daN)"
        Public Const H49 As String = "F (m)"
        ''' <summary>
        ''' Three items in order a, c, g. These match the a, c and g dimension labels in
        ''' APP_MSG_INFORME_APOYOS.APP_MSG_5.
        ''' </summary>
        Public Const ACG As String = "a={0} c={1} g={2}"
        Public Const N_1 As String = "Nº {0}"
        Public Const N_2 As String = "Nº {0} - Nº {1}"
        Public Const K As String = "K= {0}"
        ''' <summary>
        ''' Short tags for normal (S.N.) and reinforced (S.R.) safety, matching the constant names.
        ''' </summary>
        Public Const SEG_NORMAL As String = "S.N."
        Public Const SEG_REFORZADA As String = "S.R."
        Public Const KM As String = "Km. {0}"
        ''' <summary>
        ''' {0} and {1} take the first and last items of the range that the stringing table covers.
        ''' </summary>
        Public Const TABLA_TENDIDOS As String = "Tabla de tendidos ({0}-{1})"
    End Class

#End Region

End Module
