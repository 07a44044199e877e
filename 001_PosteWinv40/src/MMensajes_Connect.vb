Option Compare Text
''' <summary>
''' Holds the texts shown during login and registration and the template for the notification mail.
''' </summary>
Module MMensajes_Connect
    ''' <summary>
    ''' Each index equals a progress value reported by the MConnect worker, from 0 (connecting) to 9
    ''' (registration cancelled); 100 is handled separately and never indexes this array.
    ''' </summary>
    Public PASOS_REGISTRO() As String = {"Estableciendo conexión con el servidor ...",
    "Conexión establecida.",
    "Comprobando permisos de acceso.",
    "Acceso AUTORIZADO.",
    "Acceso DENEGADO (contactar con registro@correo.example).",
    "ERROR en actualización.",
    "Nuevo registro.",
    "Actualizando nuevo registro.",
    "Error: No se puede establecer conexión con el servidor.",
    "Registro obligatorio. Acceso DENEGADO."}

    ''' <summary>
    ''' Holds only constants and is never instantiated; members are read as REG_MSG.SMTP_TITLE and
    ''' so on.
    ''' </summary>
    MustInherit Class REG_MSG
        Public Const REG_MSG_1 As String = "Bienvenido a Postewin v5.2"

        Public Const SMTP_TITLE As String = "Nuevo registro en Postewin v5.2"
        ''' <summary>
        ''' EnviarEMail fills placeholders {0} to {6} through String.Format, and {4} appears twice:
        ''' in the mailto link and in its text.
        ''' </summary>
        Public Const SMTP_BODY As String = "<h1>Nuevo registro en Postewin v5.2 (Versión {0}internacional)</h1><br/>" &
            "<table>" &
            "<tr><td><b>Nombre</b> :</td><td>{1}</td></tr>" &
            "<tr><td><b>Apellidos</b> :</td><td>{2}</td></tr>" &
            "<tr><td><b>Empresa</b> :</td><td>{3}</td></tr>" &
            "<tr><td><b>eMail</b> :</td><td><a href=""mailto:{4}""><b>{4}</b></a></td></tr>" &
            "<tr><td><b>id</b> :</td><td>{5}</td></tr>" &
            "</table>" &
            "<br/>A fecha de: <b>{6}</b><br/><br/>Ir a <a href=""http://www.empresa.example"" target=""_blank""><b>http://www.empresa.example</b></a>"
    End Class

    ''' <summary>
    ''' Titles and messages shown when the registration form fails validation.
    ''' </summary>
    MustInherit Class ERRORS_REG_MSG
        Public Const ERR_MSG_1 As String = "Por favor, rellena los campos obligatorios."
        Public Const ERR_TIT_MSG_1 As String = "Error en registro"

        Public Const ERR_MSG_2 As String = "Por favor, inserte un eMail con formato válido."
        Public Const ERR_TIT_MSG_2 As String = "Error en registro"
    End Class

End Module
