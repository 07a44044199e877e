' Shared settings for registration: MySQL connection values, the tables used, SMTP settings for
' outgoing mail and the registration states.
Option Compare Text

Module MConfigRegistro

    Public Const REG_SIN_MAC As String = "SIN_MAC"


    Public Const REG_HOST_MYSQL As String = "db.registro.example"
    Public Const REG_USR As String = "<DB_USER>"
    Public Const REG_PWD As String = "<DB_PASSWORD>"
    Public Enum EstadoRegistro ' Posibles valores de registro
        REGISTRADO_HABILITADO = 0
        REGISTRADO_DESHABILITADO = 1
        NO_REGISTRADO = 2
    End Enum
    Public Const REG_PORT As String = "3306"
    Public Const REG_DATABASE As String = "<DB_NAME>"
    ''' <summary>
    ''' A public array field rather than a constant, so any code can change its elements at run
    ''' time.
    ''' </summary>
    Public REG_TABLAS() As String = {"t_espania", "t_internacional", "t_accesos_espania", "t_accesos_internacional"}

    Public Const SMTP_HOST As String = "smtp.correo.example"
    Public Const SMTP_PORT As Integer = 587
    Public Const SMTP_USER As String = "registro@correo.example"
    Public Const SMTP_PWD As String = "<SMTP_PASSWORD>"
    Public Const SMTP_FROM As String = "registro@correo.example"
    Public Const SMTP_TO As String = "registro@correo.example"
    Public Const SMTP_CONEXIONES_SEGURAS As Boolean = False

End Module
