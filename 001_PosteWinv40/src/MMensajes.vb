' Keeps the program's Spanish user-facing text in one place. Public string arrays hold ordered
' step labels for loading input, calculating a line, generating drawings, creating crossings,
' opening or saving a project, redrawing and the 3D view. Two nested classes hold constants: error
' messages with their titles, and prompts, dialog filters and status texts. Array elements are
' addressed by zero-based position, so inserting a label moves every later step for any code that
' uses fixed indexes. Texts with {0}, {1}, {2} need String.Format with at least that many
' arguments. Option Compare Text makes = and Like comparisons in this file case-insensitive, not
' in other files.
Option Compare Text

''' <summary>
''' A Module's members are shared and promoted to the enclosing namespace, so the arrays and both
''' nested classes can be named without the MMensajes prefix anywhere in the project. The arrays are
''' plain public fields, not ReadOnly, so any code can replace them or overwrite an element for
''' every later reader.
''' </summary>
Module MMensajes

#Region "Arrays de Cadenas"

    ''' <summary>
    ''' Pasos - Cargando datos entrada.
    ''' </summary>
    Public APP_MSG_ENTRADA_DATOS() As String = {"", " - [ Puntos Topograficos ]", " - [ Vanos ]", " - [ Plano importado ]", " [ Plano importado con apoyos ]", " - [ SIG ]"}

    ''' <summary>
    ''' Errores a la hora de elegir una serie de apoyos y encontrarse que no existe ninguno. Las causas son las siguientes.
    ''' </summary>
    Public ERRORES_ELEGIR_APOYOS() As String = {"Por separación entre crucetas", "Por tipo de armado", "Por Carga Vertical Elevada", "Por Distancia entre fases", "Por Número de hilos de tierra", "Por Esfuerzo", "Por Distancia a Masa", "Por Distancia entre fases", "Por tipo de terreno o Altura"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de ejecutar el cálculo de línea.
    ''' </summary>
    Public PASOS_CALCULO_LINEA() As String = {"COMPROBANDO ANTES DE REALIZAR EL CÁLCULO", "ACTUALIZANDO ABANIQUEOS", "CALCULANDO VANOS DE REGULACIÓN", "ORDENANDO TABLAS DE TENDIDO", _
                                              "CALCULANDO DISTANCIAS ENTRE FASES", "ELIMINANDO CABEZAS DE APOYOS", "CALCULANDO CONSTANTES DE CATENARIAS", "REDIBUJANDO PERFIL. DETECTANDO COLISIONES ...", "REDIBUJANDO PLANTA", "CALCULANDO ESFUERZOS", "CALCULANDO ÁNGULOS DE DESVÍO DE LAS CADENAS", _
                                              "CALCULANDO DISTANCIAS MÍNIMAS A MASA", "REGENERANDO MODELO", "GENERANDO COMPROBACIÓN DE LÍNEA"}

    ''' <summary>
    ''' Pasos a la hora de crear los planos - Todo en modo continuo.
    ''' </summary>
    Public PASOS_GENERANDO_PLANOS_CONTINUO() As String = {"GENERANDO PLANO . . . ESPERE", "CREANDO CAPAS", "CREANDO BLOQUES", _
                                                                 "CREANDO PERFIL", _
                                                                 "CREANDO PLANTA", _
                                                                 "CREANDO GUITARRA", "REGENERANDO MODELO", "COMPLETADO !!!"}

    ''' <summary>
    ''' Pasos a la hora de crear los planos - Todo por tramos.
    ''' </summary>
    Public PASOS_GENERANDO_PLANOS_EN_TRAMOS() As String = {"GENERANDO PLANO . . . ESPERE", "CREANDO CAPAS", "CREANDO BLOQUES", _
                                                                 "CREANDO PERFIL: TRAZADO", "CREANDO PERFIL: CRUZAMIENTOS", _
                                                                 "CREANDO PLANTA", "CREANDO PLANTA: APOYOS", "CREANDO PLANTA: CATENARIAS", "CREANDO PLANTA: TRAMOS", "CREANDO PLANTA: TRAMO ( {0} / {1} )", _
                                                                 "CREANDO GUITARRA", "CREANDO DATOS CONDUCTORES", "COMPLETADO !!!"}

    ''' <summary>
    ''' Pasos para la creación de cruzamientos.
    ''' </summary>
    Public PASOS_CREANDO_CRUZAMIENTOS() As String = {"PREPARANDO ANTES DE CREAR CRUZAMIENTOS", "CREANDO ENTIDADES CRUZAMIENTOS EN PLANTA", "CREANDO ENTIDADES CRUZAMIENTOS EN PERFIL", _
                                                     "COMPROBANDO DISTANCIAS CATENARIAS CON TERRENO", "REGENERANDO MODELO", "COMPLETADO !!!"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de abrir un proyecto.
    ''' </summary>
    Public PASOS_ABRIENDO_PROYECTO() As String = {"Iniciando componentes", "Cargando proyecto", "Comprobando aisladores en linea con la base de datos", "Comprobando conductores en linea con la base de datos", "Dibujando y sincronizando planos", "Proyecto cargado con éxito"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de guardar un proyecto.
    ''' </summary>
    Public PASOS_GUARDANDO_PROYECTO() As String = {"Proyecto guardado con éxito ..."}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de guardar el listado de apoyos.
    ''' </summary>
    Public PASOS_GUARDANDO_LISTADO_APOYOS() As String = {"Guardando datos apoyo {0}", "Actualizando cabezas apoyos", "Recalculando distancias mínimas con el terreno", "Redibujando y sincronizando planos", "Completado"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de guardar el listado de vanos.
    ''' </summary>
    Public PASOS_GUARDANDO_LISTADO_VANOS() As String = {"Guardando vano {0}", "Redibujando y sincronizando planos", "Completado"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de redibujar entidades dwg.
    ''' </summary>
    Public PASOS_REDIBUJANDO() As String = {"Redibujando planta", "Redibujando perfil", "Actualizando y sincronizando planos", "Completado"}

    ''' <summary>
    ''' Pasos llevados a cabo a la hora de mostrar el visor 3D.
    ''' </summary>
    Public PASOS_VISOR_3D() As String = {"Creando imagen en 3D, espere ...", "Visualizando imagen 3D !"}

#End Region

#Region "Enumerados Mensajes Aplicación"
#Region "Mensajes de error"
    ''' <summary>
    ''' Clase que almacena todas las constantes referentes a los errores que pueden producirse en la Aplicación
    ''' </summary>

    Public MustInherit Class ERRORS_APP_MSG

        ''' <summary>
        ''' Mensaje de error apertura archivo importación de planos.
        ''' </summary>
        Public Const ERR_MSG_1 As String = "NO se trata de un archivo importación de planos."

        ''' <summary>
        ''' Título de error apertura archivo importación de planos.
        ''' </summary>
        Public Const ERR_TIT_MSG_1 As String = "Error apertura archivo"

        ''' <summary>
        ''' Mensaje de error en denominaciones de apoyo duplicadas.
        ''' </summary>
        Public Const ERR_MSG_2 As String = "El campo 'denominación' ha de ser único. Valor '{0}' duplicado."

        ''' <summary>
        ''' Título perteneciente al error en denominaciones de apoyo duplicadas.
        ''' </summary>
        Public Const ERR_TIT_MSG_2 As String = "Denominación duplicada"

        ''' <summary>
        ''' Mensaje de error con algún dato obligatorio sin rellenar.
        ''' </summary>
        Public Const ERR_MSG_3 As String = "El campo '{0}' ha de contener algún valor."

        ''' <summary>
        '''  Título perteneciente al error con algún dato obligatorio.
        ''' </summary>
        Public Const ERR_TIT_MSG_3 As String = "Dato incompleto"

        ''' <summary>
        ''' Mensaje de error con campo no numérico.
        ''' </summary>
        Public Const ERR_MSG_4 As String = "El campo '{0}' ha de ser tipo numérico."

        ''' <summary>
        '''  Título perteneciente al error con campo no numérico.
        ''' </summary>
        Public Const ERR_TIT_MSG_4 As String = "Dato erróneo"

        ''' <summary>
        ''' Mensaje de error con campo no numérico positivo.
        ''' </summary>
        Public Const ERR_MSG_5 As String = "El campo '{0}' ha de ser tipo numérico positivo."

        ''' <summary>
        ''' Título perteneciente al error con campo no numérico positivo.
        ''' </summary>
        Public Const ERR_TIT_MSG_5 As String = "Dato erróneo"

        ''' <summary>
        ''' Mensaje de error BB.DD.
        ''' </summary>
        Public Const ERR_MSG_6 As String = "Se ha producido un error de comunicación con la base de datos de '{0}'." & vbNewLine & vbNewLine & "SUGERENCIAS: " & vbNewLine & "" & vbTab & vbTab & "* Verifica que la base de datos exista. " & vbNewLine & "" & vbTab & vbTab & "* Permisos de escritura." & vbNewLine & "" & vbTab & vbTab & "* Modo uso compartido." & vbNewLine & "" & vbTab & vbTab & "* ..."

        ''' <summary>
        ''' Título error en BB.DD.
        ''' </summary>
        Public Const ERR_TIT_MSG_6 As String = "Error en BB.DD."

        ''' <summary>
        ''' Mensaje de error usado a la hora de la creación de cruzamientos.
        ''' </summary>
        Public Const ERR_MSG_7 As String = "Ya existe un cruzamiento con dicha denominación."

        ''' <summary>
        ''' Título de error usado a la hora de la creación de cruzamientos.
        ''' </summary>
        Public Const ERR_TIT_MSG_7 As String = "Error asignación denominación"

        ''' <summary>
        ''' Opens with the same sentence as ERR_MSG_14 but ends with a retry question, so pick by
        ''' whether the caller offers another attempt.
        ''' </summary>
        Public Const ERR_MSG_8 As String = "No se ha detectado ningún punto de colisión con el trazado de la planta. ¿ Volver a intentarlo ?"

        ''' <summary>
        ''' Same text as ERR_TIT_MSG_9, ERR_TIT_MSG_11 and ERR_TIT_MSG_14; these are separate
        ''' constants, so editing one title leaves the others unchanged.
        ''' </summary>
        Public Const ERR_TIT_MSG_8 As String = "Error en distancia respecto al origen"

        ''' <summary>
        ''' Needs three arguments in this order: lower bound, upper bound and current distance, all
        ''' in metres. Example: String.Format(ERR_MSG_9, 10, 250, 300) gives "...entre 10 y 250 (m).
        ''' Distancia actual de 300 (m). ¿ Volver a intentarlo ?". With fewer than three arguments
        ''' String.Format throws FormatException.
        ''' </summary>
        Public Const ERR_MSG_9 As String = "El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). Distancia actual de {2} (m). ¿ Volver a intentarlo ?"

        Public Const ERR_TIT_MSG_9 As String = "Error en distancia respecto al origen"

        ''' <summary>
        ''' Fixed text with no placeholder; it states a minimum of two nodes per border, the same
        ''' minimum ERR_MSG_61 states for a line.
        ''' </summary>
        Public Const ERR_MSG_10 As String = "El border ha de tener como mínimos dos nodos."

        Public Const ERR_TIT_MSG_10 As String = "Dato erróneo"

        ''' <summary>
        ''' Same three placeholders and order as ERR_MSG_9, without the closing retry question.
        ''' </summary>
        Public Const ERR_MSG_11 As String = "El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). Distancia actual de {2} (m)."

        Public Const ERR_TIT_MSG_11 As String = "Error en distancia respecto al origen"

        ''' <summary>
        ''' {0} receives the layer name and appears inside single quotes.
        ''' </summary>
        Public Const ERR_MSG_12 As String = "NO todas las entidades de la capa '{0}' son líneas o polilíneas."

        Public Const ERR_TIT_MSG_12 As String = "Error en cruzamiento"

        ''' <summary>
        ''' States that the collisions of one crossing must come in pairs; {0} is the crossing name.
        ''' Three collisions break the stated rule, four do not.
        ''' </summary>
        Public Const ERR_MSG_13 As String = "NO se admite un número impar de colisiones asociadas al cruzamiento '{0}'."

        Public Const ERR_TIT_MSG_13 As String = "Error en cruzamiento"

        ''' <summary>
        ''' Counterpart of ERR_MSG_8 without the retry question.
        ''' </summary>
        Public Const ERR_MSG_14 As String = "No se ha detectado ningún punto de colisión con el trazado de la planta."

        Public Const ERR_TIT_MSG_14 As String = "Error en distancia respecto al origen"

        ''' <summary>
        ''' States the ordering rule: maximum cable height above minimum height. It has no
        ''' placeholder, so the offending values are not shown.
        ''' </summary>
        Public Const ERR_MSG_15 As String = "La altura máxima del cable existente ha de ser superior a la altura mínima."

        Public Const ERR_TIT_MSG_15 As String = "Error en altura"

        ''' <summary>
        ''' Refers to a section already closed; APP_MSG_12_1 and APP_MSG_12_2 are the labels for the
        ''' closing action.
        ''' </summary>
        Public Const ERR_MSG_16 As String = "El tramo seleccionado ya ha sido cerrado."

        Public Const ERR_TIT_MSG_16 As String = "Error en seleccionar tramo"

        ''' <summary>
        ''' States the rule: highest voltage above nominal voltage. No placeholder, so neither value
        ''' is echoed.
        ''' </summary>
        Public Const ERR_MSG_17 As String = "La tensión más elevada ha de ser superior a la nominal."

        Public Const ERR_TIT_MSG_17 As String = "Error en tensión"

        ''' <summary>
        ''' Fixed text for the case where no route exists on the plan drawing.
        ''' </summary>
        Public Const ERR_MSG_18 As String = "NO se ha creado ningun trazado en el plano planta."

        Public Const ERR_TIT_MSG_18 As String = "Error trazado planta"

        ''' <summary>
        ''' Same subject as ERR_MSG_74, with different wording and title; each is a separate
        ''' constant.
        ''' </summary>
        Public Const ERR_MSG_19 As String = "Ya existe un conductor con esa misma denominación."

        Public Const ERR_TIT_MSG_19 As String = "Error en duplicado"

        Public Const ERR_MSG_20 As String = "Ya existe  un aislador con esa misma denominación."

        Public Const ERR_TIT_MSG_20 As String = "Error en duplicado"

        ''' <summary>
        ''' {0} is the insulator name; the space before the comma is part of the literal.
        ''' </summary>
        Public Const ERR_MSG_21 As String = "El aislador '{0}' , ya se encuentra en línea."

        Public Const ERR_TIT_MSG_21 As String = "Error en duplicado"

        ''' <summary>
        ''' One of several duplicate-name messages sharing the title text "Error en duplicado".
        ''' </summary>
        Public Const ERR_MSG_22 As String = "Ya existe una condición con esa misma denominación."

        Public Const ERR_TIT_MSG_22 As String = "Error en duplicado"

        ''' <summary>
        ''' Takes the field name, then minimum and maximum. Example: String.Format(ERR_MSG_23,
        ''' "Altura", 10, 40) gives "El rango para el campo 'Altura' ha de estar comprendido entre
        ''' 10 y 40.".
        ''' </summary>
        Public Const ERR_MSG_23 As String = "El rango para el campo '{0}' ha de estar comprendido entre {1} y {2}."

        Public Const ERR_TIT_MSG_23 As String = "Error en rango"

        ''' <summary>
        ''' Read counterpart of ERR_MSG_24_2.
        ''' </summary>
        Public Const ERR_MSG_24 As String = "Error de lectura en disco."

        Public Const ERR_TIT_MSG_24 As String = ""

        ''' <summary>
        ''' Write counterpart of ERR_MSG_24; the _2 suffix keeps it beside the read message under
        ''' its own title constant.
        ''' </summary>
        Public Const ERR_MSG_24_2 As String = "Error de escritura en disco."

        Public Const ERR_TIT_MSG_24_2 As String = ""

        ''' <summary>
        ''' States that editable fields must be non-zero; no placeholder names the field.
        ''' </summary>
        Public Const ERR_MSG_25 As String = "Los campos modificables han de ser distintos de 0."

        Public Const ERR_TIT_MSG_25 As String = ""

        Public Const ERR_MSG_26 As String = "Se ha de seleccionar tanto un aislador de amarre como de suspensión."

        Public Const ERR_TIT_MSG_26 As String = ""

        Public Const ERR_MSG_27 As String = "Ya existe un apoyo con dicha denominación."

        Public Const ERR_TIT_MSG_27 As String = "Error asignación apoyo"

        ''' <summary>
        ''' States the rule for the first and last supports: only the three listed support types are
        ''' accepted.
        ''' </summary>
        Public Const ERR_MSG_28 As String = "El apoyo inicial y final de la línea han de ser Fin de Línea, Existente o Especial."

        Public Const ERR_TIT_MSG_28 As String = "Tipos incorrectos"

        ''' <summary>
        ''' Takes the height the earlier support would need, then the maximum allowed, in metres.
        ''' String.Format uses the current culture, so 18.5 may appear as "18,5" under a Spanish
        ''' culture.
        ''' </summary>
        Public Const ERR_MSG_29 As String = "Para respetar la distancia mínima con el terreno, la altura del apoyo anterior es de {0} (m). Altura máxima permitida {1} (m)."

        Public Const ERR_TIT_MSG_29 As String = "Error en altura apoyo anterior"

        ''' <summary>
        ''' Mirror of ERR_MSG_29 for the following support; same argument order and units.
        ''' </summary>
        Public Const ERR_MSG_30 As String = "Para respetar la distancia mínima con el terreno, la altura del apoyo posterior es de {0} (m). Altura máxima permitida {1} (m)."

        Public Const ERR_TIT_MSG_30 As String = "Error en altura apoyo posterior"

        ''' <summary>
        ''' {0} is followed by "º", so passing 3 yields "El 3º cantón...".
        ''' </summary>
        Public Const ERR_MSG_31 As String = "El {0}º cantón no se corresponde con una única zona."

        Public Const ERR_TIT_MSG_31 As String = "Error en función apoyo / cantón"

        ''' <summary>
        ''' Three arguments: the section, what its cable count is tied to, and that cable count. The
        ''' third sits inside "( {2} cables )".
        ''' </summary>
        Public Const ERR_MSG_32 As String = "El cantón {0} no se corresponde con el número de cables fase/tierra asociado a {1} ( {2} cables )."

        Public Const ERR_TIT_MSG_32 As String = "Error en nº de cables"

        Public Const ERR_MSG_33 As String = "La posición de cables fase/tierra no es la correcta."

        Public Const ERR_TIT_MSG_33 As String = "Error en posición de cables"

        ''' <summary>
        ''' {0} is the zone and {1} the number of conditions it must have.
        ''' </summary>
        Public Const ERR_MSG_34 As String = "La zona {0} ha de tener {1} condiciones."

        Public Const ERR_TIT_MSG_34 As String = "Error en nº de condiciones"

        ''' <summary>
        ''' {0} is the place the drawing was being saved to.
        ''' </summary>
        Public Const ERR_MSG_35 As String = "Se ha producido un error a la hora de guardar el plano en {0}."

        Public Const ERR_TIT_MSG_35 As String = "Error en guardar plano."

        ''' <summary>
        ''' {0} and {1} are the lower and upper limits for the chosen k.
        ''' </summary>
        Public Const ERR_MSG_36 As String = "El valor de la k elegida ha de estar comprendida entre {0} y {1}."

        Public Const ERR_TIT_MSG_36 As String = "Error en K elegida."

        ''' <summary>
        ''' {0} is an ordinal point number followed by "º", like ERR_MSG_31.
        ''' </summary>
        Public Const ERR_MSG_37 As String = "La suma de los ángulos del {0}º punto no coincide con el del apoyo."

        Public Const ERR_TIT_MSG_37 As String = "Error en ángulos."

        ''' <summary>
        ''' Left-side check; ERR_MSG_39 is the right-side twin with the same title text.
        ''' </summary>
        Public Const ERR_MSG_38 As String = "El número de cables no se corresponde con el cantón de la izquierda."

        Public Const ERR_TIT_MSG_38 As String = "Error en número de cables."

        Public Const ERR_MSG_39 As String = "El número de cables no se corresponde con el cantón de la derecha."

        Public Const ERR_TIT_MSG_39 As String = "Error en número de cables."

        ''' <summary>
        ''' Left-side earth-wire position; ERR_MSG_41 covers the right side.
        ''' </summary>
        Public Const ERR_MSG_40 As String = "La posición de los cables hilo tierra no es la adecuada en el cantón de la izquierda."

        Public Const ERR_TIT_MSG_40 As String = "Error en posición de cables."

        Public Const ERR_MSG_41 As String = "La posición de los cables hilo tierra no es la adecuada en el cantón de la derecha."

        Public Const ERR_TIT_MSG_41 As String = "Error en posición de cables."

        ''' <summary>
        ''' Fixed text; the support is not named, so the message does not say which one was
        ''' rejected.
        ''' </summary>
        Public Const ERR_MSG_42 As String = "El apoyo a mover no respeta las distancias reglamentarias, se volverá a la posición anterior."

        Public Const ERR_TIT_MSG_42 As String = "Error en distancias."

        ''' <summary>
        ''' Paired with a title about tangents.
        ''' </summary>
        Public Const ERR_MSG_43 As String = "No se ha encontrado ninguna solución."

        Public Const ERR_TIT_MSG_43 As String = "Error en tangente."

        Public Const ERR_MSG_44 As String = "Error al crear la conexión con la base de datos."

        Public Const ERR_TIT_MSG_44 As String = "Error en S.G.B.D."

        ''' <summary>
        ''' {0} is the support name; the two spaces after it are part of the literal.
        ''' </summary>
        Public Const ERR_MSG_45 As String = "El apoyo con denominación {0}  no cumple los requisitos."

        Public Const ERR_TIT_MSG_45 As String = "Error en seleccionar apoyo"

        Public Const ERR_MSG_46 As String = "El campo modificado no admite dicho valor, introduce un valor numérico."

        Public Const ERR_TIT_MSG_46 As String = "Valor inválido"

        ''' <summary>
        ''' Fixed text for a fan-out whose cable points are wrongly selected.
        ''' </summary>
        Public Const ERR_MSG_47 As String = "El abaniqueo de los puntos cables no están bien seleccionados."

        Public Const ERR_TIT_MSG_47 As String = "Error en abaniqueo"

        ''' <summary>
        ''' {0} is the cable point; the text requires all its conductors to be of one kind, the two
        ''' kinds named in brackets.
        ''' </summary>
        Public Const ERR_MSG_48 As String = "Los conductores del punto cable {0} han de ser del mismo tipo. [Conductores ó Hilos Tierra]."

        Public Const ERR_TIT_MSG_48 As String = "Error en funciones de cableado"

        ''' <summary>
        ''' Ends with a question about permissions. ERR_MSG_53 uses the same wording for saving a
        ''' support head.
        ''' </summary>
        Public Const ERR_MSG_49 As String = "Se ha producido un error de I/O a la hora de guardar el proyecto. ¿ Permisos ?"

        Public Const ERR_TIT_MSG_49 As String = "Error en guardado"

        ''' <summary>
        ''' {0} receives the K value that could not be used.
        ''' </summary>
        Public Const ERR_MSG_50 As String = "Error en abaniqueo, no se puede calcular con dicha K: {0}"

        Public Const ERR_TIT_MSG_50 As String = "k incompatible"

        ''' <summary>
        ''' Names the project in {0}; ERR_MSG_52 is the variant with no placeholder.
        ''' </summary>
        Public Const ERR_MSG_51 As String = "Se ha producido un error en la carga del proyecto '{0}', se creará un nuevo proyecto vacío."

        Public Const ERR_TIT_MSG_51 As String = "Error en cargado "

        Public Const ERR_MSG_52 As String = "Se ha producido un error en la carga del proyecto , se creará un nuevo proyecto vacío."

        Public Const ERR_TIT_MSG_52 As String = "Error en cargar "

        ''' <summary>
        ''' Support-head counterpart of ERR_MSG_49.
        ''' </summary>
        Public Const ERR_MSG_53 As String = "Se ha producido un error de I/O a la hora de guardar la cabeza del apoyo. ¿ Permisos ?"

        Public Const ERR_TIT_MSG_53 As String = "Error en guardado"

        Public Const ERR_MSG_54 As String = "Se ha producido un error a la hora de generar el contorno !"

        Public Const ERR_TIT_MSG_54 As String = "Error en contorno"

        ''' <summary>
        ''' Lists the crossing kinds that reject polygonal shapes; it has no placeholder, so the
        ''' list lives only in this text.
        ''' </summary>
        Public Const ERR_MSG_55 As String = "Los cruzamientos línea eléctrica, línea de baja tensión o línea de telecomunicación, teleférico y cable transportador no admiten formas poligonales !"

        Public Const ERR_TIT_MSG_55 As String = "Error en cruzamiento"

        ''' <summary>
        ''' ERR_MSG_57 repeats this sentence and adds that such crossings will not be displayed.
        ''' </summary>
        Public Const ERR_MSG_56 As String = "Se han detectado cruzamientos cuya anchura sobrepasa los límites del trazado!"

        Public Const ERR_TIT_MSG_56 As String = "Error en anchura cruzamiento"

        Public Const ERR_MSG_57 As String = "Se han detectado cruzamientos cuya anchura sobrepasa los límites del trazado! Éstos no serán visualizados "

        Public Const ERR_TIT_MSG_57 As String = "Error en anchura cruzamiento"

        ''' <summary>
        ''' Shapefile creation is reported as not done when the shapefile already exists.
        ''' </summary>
        Public Const ERR_MSG_58 As String = "El shapefile no ha sido creado. ShapeFile ya existente ! "

        Public Const ERR_TIT_MSG_58 As String = "Error en creación shapefile"

        ''' <summary>
        ''' Fixed text; the shapefile is not named, unlike APP_MSG_81, which takes {0}.
        ''' </summary>
        Public Const ERR_MSG_59 As String = "El shapefile no ha podido ser eliminado ! "

        Public Const ERR_TIT_MSG_59 As String = "Error en eliminación del shapefile"

        Public Const ERR_MSG_60 As String = "Se ha producido un error en la eliminación de shapes ! "

        Public Const ERR_TIT_MSG_60 As String = "Error en eliminación de shapes"

        ''' <summary>
        ''' Minimum of two points for a line; ERR_MSG_62 sets three for a polygon. Both share one
        ''' title text.
        ''' </summary>
        Public Const ERR_MSG_61 As String = "Debe haber al menos dos puntos para la línea"

        Public Const ERR_TIT_MSG_61 As String = "No existen puntos suficientes"

        Public Const ERR_MSG_62 As String = "Debe haber al menos tres puntos para el polígono"

        Public Const ERR_TIT_MSG_62 As String = "No existen puntos suficientes"

        ''' <summary>
        ''' States that the program continues after a partial file deletion.
        ''' </summary>
        Public Const ERR_MSG_64 As String = "Algunos de los archivos asociados al shapefile no ha podido ser borrado. El programa continuará .... "

        Public Const ERR_TIT_MSG_64 As String = "Error en borrado de fichero"

        Public Const ERR_MSG_65 As String = "Se ha producido un error de Entrada-Salida a la hora de guardar el proyecto !"

        Public Const ERR_TIT_MSG_65 As String = "Error en guardar proyecto"

        ''' <summary>
        ''' {0} is the list of files that could not be saved, placed right after the colon.
        ''' </summary>
        Public Const ERR_MSG_66 As String = "Se ha producido un error de Entrada-Salida a la hora de guardar los siguientes ficheros SIG: {0}"

        Public Const ERR_TIT_MSG_66 As String = "Error en guardar proyecto"

        ''' <summary>
        ''' {0} is the missing file list. The two vbNewLine constants leave a blank line before the
        ''' warning about unexpected results.
        ''' </summary>
        Public Const ERR_MSG_67 As String = "No se han encontrado los siguientes ficheros en el directorio SIG:{0} " & vbNewLine & vbNewLine & "Pueden producirse resultados inesperados ..."

        Public Const ERR_TIT_MSG_67 As String = "Error al cargar proyecto SIG"

        ''' <summary>
        ''' Says a new empty configuration file will be created. ERR_MSG_69 covers the case where it
        ''' cannot be created.
        ''' </summary>
        Public Const ERR_MSG_68 As String = "No se encuentra el fichero de configuración de servidores. Se creará uno nuevo vacío !"

        Public Const ERR_TIT_MSG_68 As String = "Error en listado de servidores"

        Public Const ERR_MSG_69 As String = "No puede crearse el fichero de listado de servidores !"

        Public Const ERR_TIT_MSG_69 As String = "Error en listado de servidores"

        ''' <summary>
        ''' Fixed text asking the user to retry later; no host or address is included.
        ''' </summary>
        Public Const ERR_MSG_70 As String = "La conexión a internet no esta disponible. Inténtelo de nuevo más tarde !"

        Public Const ERR_TIT_MSG_70 As String = "Fallo de conexión"

        Public Const ERR_MSG_71 As String = "No se ha encontrado ningún servicio en el servidor."

        Public Const ERR_TIT_MSG_71 As String = ""

        ''' <summary>
        ''' Fixed text asking the user to check the URL.
        ''' </summary>
        Public Const ERR_MSG_72 As String = "El servidor no puede ser validado. Verifique si la URL es correcta"

        Public Const ERR_TIT_MSG_72 As String = "Validación incorrecta"

        ''' <summary>
        ''' {0} is the crossing name. vbNewLine puts the duplicate-entities question on its own
        ''' line.
        ''' </summary>
        Public Const ERR_MSG_73 As String = "Existen colisiones con la misma distancia al punto de origen asociadas al cruzamiento {0}." & vbNewLine & "¿ Entidades duplicadas ?"

        Public Const ERR_TIT_MSG_73 As String = "Error en cruzamiento"

        ''' <summary>
        ''' Same meaning as ERR_MSG_19 with a different title; changing one does not change the
        ''' other.
        ''' </summary>
        Public Const ERR_MSG_74 As String = "Ya existe un conductor con dicha denominación."

        Public Const ERR_TIT_MSG_74 As String = "Error denominación conductor"

        ''' <summary>
        ''' Header line, shown before one ERR_MSG_75_2 line per section; both share ERR_TIT_MSG_75.
        ''' </summary>
        Public Const ERR_MSG_75_1 As String = "Los siguientes cantones no se corresponden con una única zona:"
        ''' <summary>
        ''' Three arguments: section ordinal, first support and last support. Example:
        ''' String.Format(ERR_MSG_75_2, 2, "A5", "A9") gives "Cantón 2º ( Del apoyo A5 al A9 )".
        ''' </summary>
        Public Const ERR_MSG_75_2 As String = "Cantón {0}º ( Del apoyo {1} al {2} )"

        Public Const ERR_TIT_MSG_75 As String = "Conflicto en cantones"

        Public Const ERR_MSG_76 As String = "Apoyo seleccionado no cumple los requisitos !"

        Public Const ERR_TIT_MSG_76 As String = "Apoyo no válido"

        ''' <summary>
        ''' Conductor-check text that tells the user project loading goes on after acceptance;
        ''' ERR_MSG_78 is the insulator twin.
        ''' </summary>
        Public Const ERR_MSG_77 As String = "Se ha producido un error en la comprobación de los conductores. Pulse aceptar para continuar con el cargado del proyecto !"

        Public Const ERR_TIT_MSG_77 As String = "Error ..."

        Public Const ERR_MSG_78 As String = "Se ha producido un error en la comprobación de los aisladores. Pulse aceptar para continuar con el cargado del proyecto !"

        ''' <summary>
        ''' Last title of the error class; titles follow the ERR_TIT_MSG_n naming of their message.
        ''' </summary>
        Public Const ERR_TIT_MSG_78 As String = "Error ..."

    End Class

#End Region

    ''' <summary>
    ''' Holds non-error text: dialog titles and filters, interactive prompts, yes/no questions and
    ''' progress formats. MustInherit blocks New, so members are reached by class name, e.g.
    ''' APP_MSG.APP_MSG_10. Const values are copied into each referencing assembly at compile time,
    ''' so edits here reach other assemblies only when they are rebuilt.
    ''' </summary>
    Public MustInherit Class APP_MSG

        ''' <summary>
        ''' Dialog title for the plan-import file; APP_MSG_2 is the filter for the same file kind.
        ''' </summary>
        Public Const APP_MSG_1 As String = "Seleccione Archivo Importación de Planos Postewin v5.2"

        ''' <summary>
        ''' Uses the "description|pattern" pair format of .NET file-dialog Filter properties; one
        ''' pair, so only *.aipp files are listed.
        ''' </summary>
        Public Const APP_MSG_2 As String = "Archivo Importación Planos Postewin v5.2(*.aipp)|*.aipp"

        Public Const APP_MSG_3 As String = "Archivos de texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*"

        ''' <summary>
        ''' Prompt text that also tells the user how to cancel with CTRL + Z or the right mouse
        ''' button.
        ''' </summary>
        Public Const APP_MSG_4_1 As String = "Seleccionar línea en planta. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación."

        ''' <summary>
        ''' {0} sits right after "perfil" with no space, and APP_MSG_4_3 starts with ". ".
        ''' Formatting APP_MSG_4_3 with 125 and inserting the result gives "Seleccionar distancia en
        ''' perfil. Distancia respecto al origen: 125 (m). Pulsar CTRL + Z ...".
        ''' </summary>
        Public Const APP_MSG_4_2 As String = "Seleccionar distancia en perfil{0}. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación."

        Public Const APP_MSG_4_3 As String = ". Distancia respecto al origen: {0} (m)"

        Public Const APP_MSG_5 As String = "Cargando perfil ..."

        Public Const APP_MSG_6 As String = "Cargando planta ..."

        Public Const APP_MSG_7 As String = "Obteniendo apoyos de ángulo "

        Public Const APP_MSG_8 As String = "Sincronizando y representando planos "

        Public Const APP_MSG_9 As String = "Continúa en ejecución "

        Public Const APP_MSG_10 As String = "Seleccionar tramo"

        Public Const APP_MSG_11 As String = "Indicar sentido"

        Public Const APP_MSG_12_1 As String = "Cerrar tramo"

        ''' <summary>
        ''' Longer label than APP_MSG_12_1, with the hint to keep the button pressed inside the
        ''' section.
        ''' </summary>
        Public Const APP_MSG_12_2 As String = "Cerrar tramo (Mantener botón pulsado dentro del tramo)"

        ''' <summary>
        ''' {0} is the length in metres of the closing support, inside the parenthesis.
        ''' </summary>
        Public Const APP_MSG_13 As String = "¿ Deseas cerrar el tramo ( apoyo cierre de {0} m. ) ? "

        ''' <summary>
        ''' vbCrLf splits the warning over three lines.
        ''' </summary>
        Public Const APP_MSG_14 As String = "Esta acción eliminará todo el replanteo de apoyos" & vbCrLf & "introducido hasta el momento." & vbCrLf & "¿Seguro que deseas continuar?"

        Public Const APP_MSG_15 As String = "Acerca de {0}"

        ''' <summary>
        ''' {0} receives the proposed useful height of the support.
        ''' </summary>
        Public Const APP_MSG_16 As String = "¿ Deseas subir la altura útil del apoyo a {0} " & ChrW(127) & ChrW(127) & "(m) ?"

        Public Const APP_MSG_17 As String = "El primer apoyo pasará a ser {0}."

        ''' <summary>
        ''' Same text as APP_MSG_17. APP_MSG_18_2 is the matching text for the last support.
        ''' </summary>
        Public Const APP_MSG_18_1 As String = "El primer apoyo pasará a ser {0}."

        Public Const APP_MSG_18_2 As String = "El último apoyo pasará a ser {0}."

        ''' <summary>
        ''' Ends with a colon and space as a lead-in; APP_MSG_20 and APP_MSG_21 each take one height
        ''' in metres.
        ''' </summary>
        Public Const APP_MSG_19 As String = "Para evitar que las catenarias respeten el mínimo: "

        Public Const APP_MSG_20 As String = "La altura del apoyo anterior ha de ser de: {0} (m)."

        Public Const APP_MSG_21 As String = "La altura del apoyo posterior ha de ser de: {0} (m)."

        ''' <summary>
        ''' Mode label ending in ": "; APP_MSG_23, APP_MSG_56, APP_MSG_60 and APP_MSG_101 use the
        ''' same lead-in form.
        ''' </summary>
        Public Const APP_MSG_22 As String = "Insertar catenaria modo manual: "

        Public Const APP_MSG_23 As String = "Insertar catenaria modo tangente: "

        Public Const APP_MSG_24 As String = "Eliminar catenaria."

        Public Const APP_MSG_25 As String = "Insertar apoyo."

        Public Const APP_MSG_26 As String = "Eliminar apoyo."

        ''' <summary>
        ''' APP_MSG_28 is the same mode without the height change.
        ''' </summary>
        Public Const APP_MSG_27 As String = "Mover apoyo modo manual: Con cambio de altura."

        Public Const APP_MSG_28 As String = "Mover apoyo modo manual: Sin cambio de altura."

        Public Const APP_MSG_29 As String = "Mover apoyo modo tangente."


        ''' <summary>
        ''' Folder-selection title for opening a project; APP_MSG_39 is the title for choosing where
        ''' to save one.
        ''' </summary>
        Public Const APP_MSG_32 As String = "Seleccionar directorio proyecto Postewin v5.2"

        ''' <summary>
        ''' Single-pair filter. APP_MSG_34, APP_MSG_35 and APP_MSG_36 follow the same pattern for
        ''' their extensions.
        ''' </summary>
        Public Const APP_MSG_33 As String = "Archivo Postewin v5.2(*.plp)|*.plp"

        Public Const APP_MSG_34 As String = "Archivo aia (*.aia)|*.aia"

        Public Const APP_MSG_35 As String = "Archivo aic (*.aic)|*.aic"

        Public Const APP_MSG_36 As String = "Archivo aipdc (*.aipdc)|*.aipdc"

        Public Const APP_MSG_37 As String = "K="

        ''' <summary>
        ''' APP_MSG_37 without an index; {0} goes inside the parentheses.
        ''' </summary>
        Public Const APP_MSG_38 As String = "K({0})="

        Public Const APP_MSG_39 As String = "Seleccionar directorio donde guardar el proyecto Postewin v5.2"

        Public Const APP_MSG_40 As String = "Guardar plano como ..."

        ''' <summary>
        ''' Single-pair filter limited to *.dwg.
        ''' </summary>
        Public Const APP_MSG_41 As String = "Archivo plano(*.dwg)|*.dwg"

        Public Const APP_MSG_42 As String = "Se requiere verificar los cantones."

        Public Const APP_MSG_43 As String = "*** Es necesario recalcular los cantones."

        Public Const APP_MSG_44 As String = "Ha de haber al menos un conductor en línea."

        ''' <summary>
        ''' {0} is the breaking-load limit in daN. APP_MSG_46 and APP_MSG_47 take a voltage in kV
        ''' and a distance in km.
        ''' </summary>
        Public Const APP_MSG_45 As String = "Al aplicar el aptdo. 3.5.3 del RLAT. todos los cables que haya en la línea han de tener una carga de rotura inferior a {0} daN."

        Public Const APP_MSG_46 As String = "Al aplicar el aptdo. 3.5.3 del RLAT. la tensión nominal de la línea ha de ser menor o igual a {0} Kv."

        Public Const APP_MSG_47 As String = "Al aplicar el aptdo. 3.5.3 del RLAT. ha de haber apoyos de anclaje como máximo cada {0} Km."

        Public Const APP_MSG_48 As String = "¿ Deseas crear un nuevo proyecto ?"

        Public Const APP_MSG_49 As String = "Seleccionar apoyo para moverlo manualmente"

        ''' <summary>
        ''' vbCrLf puts the confirmation question on its own line.
        ''' </summary>
        Public Const APP_MSG_50 As String = "Las alturas y dimensiones de los armados se modificarán." & vbCrLf & "¿ Esta seguro ?"

        ''' <summary>
        ''' vbTab separates the X value in {0} from the Y value in {1}.
        ''' </summary>
        Public Const APP_MSG_51 As String = "X: {0} " & vbTab & "Y: {1}"

        ''' <summary>
        ''' Three arguments: zone number, condition number, and a third value shown in parentheses.
        ''' </summary>
        Public Const APP_MSG_52 As String = "Zona {0} Cond. {1} ({2})"

        Public Const APP_MSG_53 As String = "Recomendamos que dh sea como mínimo a dv. ¿ Deseas continuar ?"

        ''' <summary>
        ''' {0} is the list of names inside brackets; any joining is the caller's job. APP_MSG_55 is
        ''' the conductor twin.
        ''' </summary>
        Public Const APP_MSG_54 As String = "Los aisladores [{0}] no estan en la base de datos, ¿ Deseas añadirlos ?"

        Public Const APP_MSG_55 As String = "Los conductores [{0}] no estan en la base de datos, ¿ Deseas añadirlos ?"

        Public Const APP_MSG_56 As String = "Insertar catenarias con vanos constantes: "

        Public Const APP_MSG_57 As String = "Indicar distancia de los vanos."

        ''' <summary>
        ''' {0} is the minimum span and {1} the length of the selected section, in metres; the
        ''' bracketed menu paths are part of the text.
        ''' </summary>
        Public Const APP_MSG_58 As String = "El rango de la distancia del vano ha de estar comprendido entre {0} ( m ) [ Introducir datos -> Datos generales del Estudio -> Distancia mínima entre apoyos ] y {1} ( m ) [ longitud del tramo seleccionado ]."

        Public Const APP_MSG_59 As String = "La distancia de los vanos serán de {0} (m)."

        Public Const APP_MSG_60 As String = "Insertar catenarias con apoyos de altura constante: "

        Public Const APP_MSG_61 As String = "Indicar altura de los apoyos. "

        ''' <summary>
        ''' {0} is the actual distance between supports and {1} the minimum it falls short of.
        ''' </summary>
        Public Const APP_MSG_62 As String = "La distancia entre apoyos es de {0} (m), por lo que no se respetaría la distancia mínima de {1} (m). ¿ Deseas continuar ?"

        ''' <summary>
        ''' {0} and {1} bound the support height; the bracketed menu path is part of the text.
        ''' </summary>
        Public Const APP_MSG_63 As String = "El rango de la altura de los apoyos ha de estar comprendido entre {0} ( m ) [ Configuración -> Parámetros de Cáculo -> Distancia mínima conductor terreno ] y {1} (m)."

        Public Const APP_MSG_64 As String = "No se ha encontrado solución."

        Public Const APP_MSG_65 As String = "No existen apoyos válidos para la serie {0}."

        ''' <summary>
        ''' Two literals joined with &amp;, which is still a constant expression. The brackets are
        ''' literal, and only braces are placeholders, so {0} is the upper limit.
        ''' </summary>
        Public Const APP_MSG_66 As String = "Rango: [0-{0}](m) " & "Alt. máx. igual a la alt. mín. de los apoyos"

        Public Const APP_MSG_67 As String = "Rango: [0-{0}](m)"

        ''' <summary>
        ''' {0} is the support name inside single quotes.
        ''' </summary>
        Public Const APP_MSG_68 As String = "Se ha cambiado el abaniqueo del apoyo '{0}' porque hace referencia a un punto cable inexistente !"

        Public Const APP_MSG_69 As String = "Guardar cabeza apoyo"

        ''' <summary>
        ''' Single-pair filter for *.pcab support-head files.
        ''' </summary>
        Public Const APP_MSG_70 As String = "Cabeza apoyo (*.pcab)|*.pcab"

        Public Const APP_MSG_71 As String = "Insertar un shapefile, grid o imagen !!!"

        ''' <summary>
        ''' Three coordinates of the cursor projection, in metres.
        ''' </summary>
        Public Const APP_MSG_72 As String = "Proyección del cursor: ({0} ; {1} ; {2})  (m)"

        Public Const APP_MSG_73 As String = "No se han encontrado cotas válidas, se recomienda reiniciar el trazado."

        ''' <summary>
        ''' {0} and {1} are the pixel sizes along X and Y.
        ''' </summary>
        Public Const APP_MSG_74 As String = "Dimensiones del pixel: {0} (m) en el eje X y {1} (m) en el eje Y."

        Public Const APP_MSG_75 As String = "El contorno ha sido generado con éxito"

        Public Const APP_MSG_76 As String = "Se ha detectado un apoyo en mitad de un cruzamiento, revise de nuevo el trazado."

        Public Const APP_MSG_77 As String = "Seleccionar ruta para el nuevo shapefile ..."

        ''' <summary>
        ''' Single-pair filter for *.shp files.
        ''' </summary>
        Public Const APP_MSG_78 As String = "ESRI Shapefiles(*.shp)|*.shp"

        Public Const APP_MSG_80 As String = "La capa seleccionada ha de ser un shapefile !"

        ''' <summary>
        ''' {0} is the shapefile name; the text warns that the deletion cannot be undone.
        ''' </summary>
        Public Const APP_MSG_81 As String = "¿ Deseas eliminar el shapefile {0} de forma permanente ? NO podrá recuperarse posteriormente."

        Public Const APP_MSG_82 As String = "Se ha detectado más de un shape, ¿ Deseas continuar con la eliminación ?"

        Public Const APP_MSG_83 As String = "Abriendo capa {0} . Espere ..."

        ''' <summary>
        ''' APP_MSG_85 is the same progress text for updating rather than creating the grid image.
        ''' </summary>
        Public Const APP_MSG_84 As String = "Creando imagen del grid {0} . Espere ..."

        Public Const APP_MSG_85 As String = "Actualizando imagen del grid {0} . Espere ..."

        Public Const APP_MSG_86 As String = "El borrar este grid implica el borrado del trazado, ¿ Deseas continuar ?"

        Public Const APP_MSG_87 As String = "¿ Deseas sobreescribir el proyecto existente ?"

        Public Const APP_MSG_88 As String = "¿ Deseas eliminar físicamente el archivo asociado a la capa ? " & vbCrLf & "No podra recuperarse"

        Public Const APP_MSG_89 As String = "Ya existe una capa con dicha denominación ({0})"

        Public Const APP_MSG_90 As String = "Actualizando trazado y detectando posibles colisiones. "

        ''' <summary>
        ''' Three arguments: file name, position and total. Example: ("rios.shp", 2, 5) gives
        ''' "Guardando archivo rios.shp [2 de 5]".
        ''' </summary>
        Public Const APP_MSG_91 As String = "Guardando archivo {0} [{1} de {2}]"

        Public Const APP_MSG_92 As String = "Ya existe un archivo con dicha denominación en el directorio SIG del proyecto. El archivo será reemplazado ¿ Deseas continuar ?"

        Public Const APP_MSG_93 As String = "¿ Deseas eliminar el servidor seleccionado de la lista?"

        Public Const APP_MSG_94 As String = "Intentando recibir ..."

        Public Const APP_MSG_95 As String = "Sin datos"

        Public Const APP_MSG_96 As String = "Cerrar aplicación"

        Public Const APP_MSG_97 As String = "¿ Deseas salir de {0} ?"

        Public Const APP_MSG_98 As String = "Comprobaciones cálculo línea {0}"

        ''' <summary>
        ''' Same "{0} de {1}" counter form as APP_MSG_91; APP_MSG_100 adds the support name first.
        ''' </summary>
        Public Const APP_MSG_99 As String = "INFORMES GENERADOS ({0} de {1})"

        Public Const APP_MSG_100 As String = "Actualizando apoyo {0} ({1} de {2})"

        Public Const APP_MSG_101 As String = "Insertar catenarias con vanos constantes y alturas aprox.: "

        Public Const APP_MSG_102 As String = "Calculando. Espere ..."

        Public Const APP_MSG_103 As String = "INFORMES"

        Public Const APP_MSG_104 As String = "¿ Deseas abrir el archivo a continuación ?"

        Public Const APP_MSG_105 As String = "Seleccionar fichero a exportar"

        ''' <summary>
        ''' Four filter pairs. With 1-based FilterIndex, index 3 selects "*.pdf" and index 4
        ''' "*.csv".
        ''' </summary>
        Public Const APP_MSG_106 As String = "Archivo excel (*.xlsx)|*.xlsx|Archivo docx(*.doc)|*.doc|Archivo pdf(*.pdf)|*.pdf|Archivo csv(*.csv)|*.csv"

        Public Const APP_MSG_107 As String = "Algunos apoyos no ha podido insertarse porque no respetan la distancia mínima con los laterales."

        ''' <summary>
        ''' Begins with a space so it can follow another sentence directly.
        ''' </summary>
        Public Const APP_MSG_108 As String = " Verifica que la denominación del directorio coincida con la del proyecto."

        Public Const APP_MSG_109 As String = "Parece ser que el proyecto pertecene a otra versión de Postewin (Verifica si se trata o nó de la versión Universal)."

        Public Const APP_MSG_110 As String = "Error en formato!. Proyecto corrupto o formato irreconocible. Verifica que el proyecto sea el adecuado a la versión actual!"

        ''' <summary>
        ''' Warns that confirming the parameters resets the selected supports, and ends with a
        ''' yes/no question.
        ''' </summary>
        Public Const APP_MSG_111 As String = "Al confirmar los parámetros de cálculo, los apoyos seleccionados serán reseteados, ¿Deseas continuar? ..."


    End Class

#End Region

End Module
