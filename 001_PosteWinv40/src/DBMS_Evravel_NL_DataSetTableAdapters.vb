Option Strict Off
Option Explicit On

Namespace DBMS_Evravel_NL_DataSetTableAdapters

    Public Class Conductores_NLTableAdapter
        Inherits DBMS_Evravel_DataSetTableAdapters.CatalogoTableAdapter

        Public Sub New()
            ' Reads and writes the Conductores_NL table of the NL SGBD, whose name equals the
            ' typed table's.
            MyBase.New(MConfiguracion_NL.CONFIG_SGBD_NL, New DBMS_Evravel_NL_DataSet.Conductores_NLDataTable())
        End Sub

        Public Function ObtenerTodasLasTuplasConductoresNL(ByVal dataTable As DataTable) As Integer
            Return Rellenar(dataTable)
        End Function

        ''' <summary>Los tipos de conductor distintos del catálogo, en la columna Tipo.</summary>
        Public Function ObtenerTiposConductores() As DataTable
            ' Each type appears once, in ascending order, in an untyped table named
            ' Conductores_NL.
            Return Consulta("SELECT DISTINCT Tipo FROM [Conductores_NL] ORDER BY Tipo")
        End Function

        Public Function GetData() As DBMS_Evravel_NL_DataSet.Conductores_NLDataTable
            Return Datos(Of DBMS_Evravel_NL_DataSet.Conductores_NLDataTable)()
        End Function

        ''' <summary>Inserta un conductor con los valores de las columnas de la tabla en su orden, sin el ID.</summary>
        Public Function Insert(ByVal ParamArray valores As Object()) As Integer
            ' An Object() passed to a ParamArray goes through as the array itself. So the values
            ' reach Insertar in column order, without the ID, and are bound by position.
            Return Insertar(valores)
        End Function

        Public Function ELiminarTodasLasTuplasConductoresNL() As Integer
            Return EliminarTodas()
        End Function
    End Class

    Public Class Aisladores_NLTableAdapter
        Inherits DBMS_Evravel_DataSetTableAdapters.CatalogoTableAdapter

        Public Sub New()
            ' Same base adapter pointed at the NL SGBD. INSERT binds Denominacion, Longitud,
            ' SuperficieExpuesta and Peso by position.
            MyBase.New(MConfiguracion_NL.CONFIG_SGBD_NL, New DBMS_Evravel_NL_DataSet.Aisladores_NLDataTable())
        End Sub

        Public Function ObtenerTodasLasTuplasAisladoresNL(ByVal dataTable As DataTable) As Integer
            Return Rellenar(dataTable)
        End Function

        Public Function GetData() As DBMS_Evravel_NL_DataSet.Aisladores_NLDataTable
            Return Datos(Of DBMS_Evravel_NL_DataSet.Aisladores_NLDataTable)()
        End Function

        Public Function Insert(ByVal Denominacion As String, ByVal Longitud As Double, ByVal SuperficieExpuesta As Double, ByVal Peso As Double) As Integer
            ' The argument order must match the column order of Aisladores_NLDataTable.
            Return Insertar(Denominacion, Longitud, SuperficieExpuesta, Peso)
        End Function

        Public Function EliminarTodasLasTuplasAisladoresNL() As Integer
            Return EliminarTodas()
        End Function
    End Class

End Namespace
