Option Compare Text
''' <summary>
''' Configuración del ejecutable: el único CGeneral del programa (CGeneralNL en la versión universal,
''' elegida con la clave ModoNL del fichero de configuración) y las preferencias del usuario.
''' </summary>
Public Module MConfiguracionEjecutable

    Public General As CGeneral = If(String.Equals(Configuration.ConfigurationManager.AppSettings("ModoNL"), "true", StringComparison.OrdinalIgnoreCase), New CGeneralNL(), New CGeneral())

    Public Class Gestor_Preferencias
        Public Shared Var_Debug As Boolean = False
    End Class

End Module
