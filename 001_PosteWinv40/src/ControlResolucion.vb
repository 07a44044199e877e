Option Compare Text
''' <summary>
''' Resolución de la pantalla del usuario, con la que se escalan los formularios.
''' </summary>
Public Module ControlResolucion

    ''' <summary>
    ''' Toma la resolución actual de la pantalla principal como la del usuario.
    ''' </summary>
    Public Sub AjustarResolucion()
        MConfiguracion.RESOLUCION_X_USUARIO = Screen.PrimaryScreen.Bounds.Width
        MConfiguracion.RESOLUCION_Y_USUARIO = Screen.PrimaryScreen.Bounds.Height
    End Sub

End Module
