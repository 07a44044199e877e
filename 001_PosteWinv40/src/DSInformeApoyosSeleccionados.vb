Partial Class DSInformeApoyosSeleccionados
    Partial Class DTApoyosSeleccionadosDataTable

    End Class

End Class
