Partial Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

End Class
