Partial Class DBMS_Evravel_DataSet
    Partial Public Class AisladoresDataTable
    End Class


End Class
