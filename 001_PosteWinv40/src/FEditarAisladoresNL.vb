Option Compare Text

''' <summary>
''' Catálogo de aisladores del modo NL (Configuración > Aisladores): la misma ventana que FEditarAisladores,
''' sobre la tabla Aisladores_NL de la SGBD NL, que tiene las mismas columnas.
''' </summary>
Public Class FEditarAisladoresNL
    Inherits FEditarAisladores

    Public Sub New()
        MyBase.New()
        Me.AisladoresTableAdapter = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter(MConfiguracion_NL.CONFIG_SGBD_NL, "Aisladores_NL")
    End Sub

End Class
