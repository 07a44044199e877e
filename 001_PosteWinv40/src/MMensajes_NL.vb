' Holds the fixed Spanish texts the PosteWin screens show: file-dialog filters, confirmation
' prompts and validation errors. They are constants in two MustInherit classes, so callers read
' them as APP_MSG_NL.APP_MSG_n or ERRORS_APP_MSG_NL.ERR_MSG_n without creating an instance. Texts
' with {0}, {1} or {2} are format strings that callers fill through String.Format. The error texts
' come paired with an ERR_TIT_MSG caption for the message box.
Option Compare Text
Option Explicit On
Option Strict On

''' <summary>
''' Textos de mensajes para mostrar en la aplicación del PosteWin
''' </summary>
''' <remarks></remarks>
Public Module MMensajes_NL

#Region " Mensajes de la aplicación "

	''' <summary>
	''' MustInherit only blocks creating instances; Const members are shared, so they are reached
	''' through the class name.
	''' </summary>
	Public MustInherit Class APP_MSG_NL ' Sólo se pueden derivar sus clases heredadas, no instanciarla directamente.

		''' <summary>
		''' Filter strings follow the file-dialog form description|pattern, where the part after the
		''' bar is the mask, e.g. *.pnl.
		''' </summary>
		Public Const APP_MSG_1 As String = "Archivo Postewin v5.2(*.pnl)|*.pnl"
		Public Const APP_MSG_2 As String = "Exportar a ..."
		''' <summary>
		''' {0} takes an extension, e.g. csv gives Archivo exportación |*.csv.
		''' </summary>
		Public Const APP_MSG_3 As String = "Archivo exportación |*.{0}"
		Public Const APP_MSG_4 As String = "Archivo aicu (*.aicu)|*.aicu"
		Public Const APP_MSG_5 As String = "Archivo aiau (*.aiau)|*.aiau"
		Public Const APP_MSG_6 As String = "Archivo aipcu (*.aipcu)|*.aipcu"
		Public Const APP_MSG_7 As String = "Los criterios de tracción serán reseteados. ¿ Deseas continuar ?"
		Public Const APP_MSG_8 As String = "Límite {0}"
		Public Const APP_MSG_9 As String = "Los cables: {0} serán eliminados de los Criterios Cargas sobre Estructuras (Parámetros de Cálculo)."
		''' <summary>
		''' {0} is the type of crossing being selected.
		''' </summary>
		Public Const APP_MSG_10 As String = "Seleccionar cruzamiento '{0}'. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación."
		Public Const APP_MSG_11 As String = "El primer apoyo pasará a ser 'Fin de línea'."
		Public Const APP_MSG_12 As String = "El último apoyo pasará a ser 'Fin de línea'."
		Public Const APP_MSG_13 As String = "Las funciones de los apoyos serán reseteados. ¿ Seguro qué deseas continuar ?"
		Public Const APP_MSG_14 As String = "Se requieren condiciones de clima en las ""Condiciones de ángulo de desvío de la planta"" (Parámetros de cálculo)."
		''' <summary>
		''' The two sentences are joined with vbNewLine so the prompt shows them on separate lines.
		''' </summary>
		Public Const APP_MSG_15 As String = "¿Estás seguro de querer resetear los ""Parámetros de Cálculo""?" & vbNewLine &
											"También serán reseteados los ""Criterios de Tracción"" y la ""Visualización de las flechas de las catenarias"""
		Public Const APP_MSG_16 As String = "Seleccione archivos de conductores a importar"
		Public Const APP_MSG_17 As String = "Archivos (*.wir)|*.wir"
		Public Const APP_MSG_18 As String = "Los apoyos seleccionados serán reseteados, ¿Deseas continuar?"
		Public Const APP_MSG_19 As String = "Ha de haber una condición de flecha máxima y mínima en cada una las distintas zonas de la línea !!"

	End Class

#End Region ' Mensajes de la aplicación

#Region " Texto de incidencias "

	''' <summary>
	''' Each ERR_MSG_n is the message text and ERR_TIT_MSG_n its caption. Captions with {0} also
	''' need formatting, e.g. ERR_TIT_MSG_1 with Zona gives Zona duplicada.
	''' </summary>
	Public MustInherit Class ERRORS_APP_MSG_NL
		Public Const ERR_MSG_1 As String = "El campo '{0}' ha de ser único. Valor '{1}' duplicado."
		Public Const ERR_TIT_MSG_1 As String = "{0} duplicada"

		Public Const ERR_MSG_2 As String = "Sólo se puede poner el '{0}' ó el '{1}'"
		Public Const ERR_TIT_MSG_2 As String = "Conflicto en campos"

		Public Const ERR_MSG_3 As String = "Sólo se puede poner el '{0}', la '{1}' ó la '{2}'"
		Public Const ERR_TIT_MSG_3 As String = "Conflicto en campos"

		''' <summary>
		''' 4_1 is a heading line and 4_2 gives one line per canton, filled with the canton number
		''' and its first and last support.
		''' </summary>
		Public Const ERR_MSG_4_1 As String = "Los siguientes cantones no se corresponden con una única zona:"
		Public Const ERR_MSG_4_2 As String = "Cantón {0}º ( Del apoyo {1} al {2} )" ' Nota: A la cadena se le debe añadir el Cantón.
		Public Const ERR_TIT_MSG_4 As String = "Conflicto en cantones"

		Public Const ERR_MSG_5 As String = "El campo '{0}' requiere insertar un valor en '{1}'"
		Public Const ERR_TIT_MSG_5 As String = "Conflicto en campos"

		Public Const ERR_MSG_6 As String = "El campo '{0}' requiere insertar un valor en '{1}' y en '{2}'"
		Public Const ERR_TIT_MSG_6 As String = "Conflicto en campos"

		Public Const ERR_MSG_6_2 As String = "El campo '{0}' admite un máxima de 3 roturas. Verifique que sea un valor positivo."
		Public Const ERR_TIT_MSG_6_2 As String = "Conflicto en campos"

		Public Const ERR_MSG_7 As String = "El campo '{0}' requiere insertar un valor en '{1}' y/ó en '{2}'"
		Public Const ERR_TIT_MSG_7 As String = "Conflicto en campos"

		Public Const ERR_MSG_8 As String = "Los ajustes se han de insertar de forma secuencial."
		Public Const ERR_TIT_MSG_8 As String = "Datos no secuenciales"

		Public Const ERR_MSG_9 As String = "Se ha producido un error a la hora de generar el informe."
		Public Const ERR_TIT_MSG_9 As String = " Error ..."

		Public Const ERR_MSG_10 As String = "Se ha de seleccionar un cruzamiento del mismo tipo ({0})."
		Public Const ERR_TIT_MSG_10 As String = "Cruzamientos no coincidentes ..."

		Public Const ERR_MSG_11 As String = "Ha de haber al menos un tipo de apoyo como 'Inicio-Fin de línea'"
		Public Const ERR_TIT_MSG_11 As String = "Error ..."

		Public Const ERR_MSG_12 As String = "El apoyo inicial y final de la línea han de ser Fin de Línea."
		Public Const ERR_TIT_MSG_12 As String = "Tipos incorrectos"

		''' <summary>
		''' Ends with a colon to introduce the list of conductor names that follows it, as
		''' ERR_MSG_14 does.
		''' </summary>
		Public Const ERR_MSG_13 As String = "Se ha producido un error en los siguientes conductores:"
		Public Const ERR_TIT_MSG_13 As String = "Error en importación de conductores ..."

		Public Const ERR_MSG_14 As String = "Los siguientes conductores no han sido importados porque ya existen:"
		Public Const ERR_TIT_MSG_14 As String = "Denominación duplicada"

		Public Const ERR_MSG_15 As String = "Faltan datos por rellenar o innecesarios, revisar campos en las distintas zonas ..."
		Public Const ERR_TIT_MSG_15 As String = "Datos incompletos"

	End Class

#End Region ' Texto de incidencias

End Module
