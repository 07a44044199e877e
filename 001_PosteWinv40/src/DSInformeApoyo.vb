Partial Class DSInformeApoyo
End Class
