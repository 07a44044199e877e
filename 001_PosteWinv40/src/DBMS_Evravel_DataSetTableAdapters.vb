Option Strict Off
Option Explicit On

Imports System.Data.Common

Namespace DBMS_Evravel_DataSetTableAdapters

    ''' <summary>
    ''' Adaptador de una tabla del catálogo: lee y escribe en la SGBD las columnas de la tabla tipada,
    ''' con la clave ID que numera la SGBD. Las consultas toman los valores como parámetros.
    ''' </summary>
    Public MustInherit Class CatalogoTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Connection string that each operation uses to open its own connection. The connection is
        ''' closed when the operation ends, so no connection stays open between calls.
        ''' </summary>
        Private ReadOnly cadenaConexion As String
        ''' <summary>
        ''' Typed table used only as a schema. Its column names build every SQL statement, and its
        ''' TableName names the mapped table. It is never filled itself.
        ''' </summary>
        Private ReadOnly esquema As DataTable
        Private ReadOnly tablaSGBD As String

        ''' <summary>
        ''' True by default, so Rellenar empties the target table before reading. Set it to False to
        ''' keep the rows the table already holds.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <param name="tablaSGBD">La tabla de la SGBD, si no se llama como la tabla tipada.</param>
        Protected Sub New(ByVal cadenaConexion As String, ByVal esquema As DataTable, Optional ByVal tablaSGBD As String = Nothing)
            Me.cadenaConexion = cadenaConexion
            Me.esquema = esquema
            ' When Nothing is passed, the table in the SGBD has the typed table's name. The NL
            ' constructor of AisladoresTableAdapter passes "Aisladores_NL" with the Aisladores
            ' schema, so the same columns are read from a table with another name.
            Me.tablaSGBD = If(tablaSGBD, esquema.TableName)
        End Sub

        Private ReadOnly Property Columnas As String()
            Get
                ' Every column except ID, bracketed, in the schema's column order. The brackets
                ' quote names in the SQL. ID is left out because the SGBD numbers it, and it is
                ' only used in WHERE clauses.
                Return (From c As DataColumn In esquema.Columns Where c.ColumnName <> "ID" Select "[" & c.ColumnName & "]").ToArray()
            End Get
        End Property

        Private Function Comando(ByVal sql As String, ByVal conexion As OleDbConnection) As OleDbCommand
            Return New OleDbCommand(sql, conexion)
        End Function

        ''' <summary>
        ''' SourceColumn drops the brackets that Columnas adds, so that it matches the DataColumn
        ''' name. When the adapter updates a row, it reads the value from that column in the given
        ''' row version. Otherwise the value stays DBNull unless Insertar sets it.
        ''' </summary>
        Private Sub AnyadirParametro(ByVal cmd As OleDbCommand, ByVal columna As String, ByVal version As DataRowVersion, Optional ByVal valor As Object = Nothing)
            Dim p As DbParameter = cmd.CreateParameter()
            p.SourceColumn = columna.Trim("["c, "]"c)
            p.SourceVersion = version
            p.Value = If(valor, DBNull.Value)
            cmd.Parameters.Add(p)
        End Sub

        Private Function Adaptador(ByVal conexion As OleDbConnection) As OleDbDataAdapter
            ' The adapter is rebuilt on every call and bound to the caller's connection. The
            ' SELECT lists ID first and then the same columns the INSERT and UPDATE use.
            Dim da As New OleDbDataAdapter(Comando(String.Format("SELECT ID, {0} FROM [{1}]", String.Join(", ", Columnas), tablaSGBD), conexion))
            da.InsertCommand = Comando(String.Format("INSERT INTO [{0}] ({1}) VALUES ({2})", tablaSGBD, String.Join(", ", Columnas), String.Join(", ", Columnas.Select(Function(c) "?"))), conexion)
            da.UpdateCommand = Comando(String.Format("UPDATE [{0}] SET {1} WHERE ID = ?", tablaSGBD, String.Join(", ", Columnas.Select(Function(c) c & " = ?"))), conexion)
            da.DeleteCommand = Comando(String.Format("DELETE FROM [{0}] WHERE ID = ?", tablaSGBD), conexion)
            ' OleDb binds "?" placeholders by position, so the parameters are added in the same
            ' order as the marks. For Aisladores, with four columns, INSERT gets four parameters,
            ' and UPDATE gets five with ID last.
            For Each c As String In Columnas
                AnyadirParametro(da.InsertCommand, c, DataRowVersion.Current)
                AnyadirParametro(da.UpdateCommand, c, DataRowVersion.Current)
            Next
            ' ID comes from the Original version, so UPDATE and DELETE find the row by the key it
            ' was read with.
            AnyadirParametro(da.UpdateCommand, "ID", DataRowVersion.Original)
            AnyadirParametro(da.DeleteCommand, "ID", DataRowVersion.Original)
            ' Maps the default source name "Table" to the typed table's name. Update(dataSet)
            ' relies on this mapping.
            da.TableMappings.Add("Table", esquema.TableName)
            Return da
        End Function

        ''' <summary>Rellena la tabla con todas las tuplas de la SGBD.</summary>
        Protected Function Rellenar(ByVal tabla As DataTable) As Integer
            If ClearBeforeFill Then tabla.Clear()
            Using conexion As New OleDbConnection(cadenaConexion)
                ' Fill opens and closes the connection itself. It returns the number of rows read.
                Return Adaptador(conexion).Fill(tabla)
            End Using
        End Function

        ''' <summary>
        ''' Returns a new typed table filled with the whole SGBD table.
        ''' </summary>
        Protected Function Datos(Of T As {DataTable, New})() As T
            Dim tabla As New T()
            Rellenar(tabla)
            Return tabla
        End Function

        Protected Function Consulta(ByVal sql As String) As DataTable
            ' Runs sql as given and returns an untyped table named after the schema. It is used
            ' for queries whose result does not have the catalogue's columns.
            Dim tabla As New DataTable(esquema.TableName)
            Using conexion As New OleDbConnection(cadenaConexion)
                Dim da As New OleDbDataAdapter(Comando(sql, conexion))
                da.Fill(tabla)
            End Using
            Return tabla
        End Function

        ''' <summary>Inserta una tupla con los valores de las columnas en su orden, sin el ID.</summary>
        Protected Function Insertar(ByVal ParamArray valores As Object()) As Integer
            Using conexion As New OleDbConnection(cadenaConexion)
                Dim cmd As OleDbCommand = Adaptador(conexion).InsertCommand
                For i As Integer = 0 To valores.Length - 1
                    ' Values go to the INSERT parameters by position, in the order of Columnas.
                    ' With fewer values, the remaining columns stay DBNull. With more values than
                    ' columns, the indexer throws. Nothing is also sent as DBNull.
                    cmd.Parameters(i).Value = If(valores(i), DBNull.Value)
                Next
                ' ExecuteNonQuery needs an open connection, unlike Fill and Update, which open it
                ' themselves. It returns the number of rows inserted.
                conexion.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Protected Function EliminarTodas() As Integer
            Using conexion As New OleDbConnection(cadenaConexion)
                conexion.Open()
                ' Deletes every row of the SGBD table and returns how many rows it removed.
                Return Comando(String.Format("DELETE FROM [{0}]", tablaSGBD), conexion).ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The adapter uses each row's RowState to choose its command: INSERT for Added, UPDATE for
        ''' Modified, DELETE for Deleted. Inserted rows do not get their ID back, so callers refill
        ''' the table afterwards to see it.
        ''' </summary>
        Public Overloads Function Update(ByVal filas As DataRow()) As Integer
            Using conexion As New OleDbConnection(cadenaConexion)
                Return Adaptador(conexion).Update(filas)
            End Using
        End Function

        Public Overloads Function Update(ByVal tabla As DataTable) As Integer
            Using conexion As New OleDbConnection(cadenaConexion)
                Return Adaptador(conexion).Update(tabla)
            End Using
        End Function

        Public Overloads Function Update(ByVal dataSet As DataSet) As Integer
            Using conexion As New OleDbConnection(cadenaConexion)
                ' "Table" is resolved through the mapping to the data set's table named like the
                ' schema.
                Return Adaptador(conexion).Update(dataSet, "Table")
            End Using
        End Function
    End Class

    Public Class ConductoresTableAdapter
        Inherits CatalogoTableAdapter

        Public Sub New()
            MyBase.New(MConfiguracion.CONFIG_SGBD, New DBMS_Evravel_DataSet.ConductoresDataTable())
        End Sub

        Public Function ObtenerTodasLasTuplasConductores(ByVal dataTable As DataTable) As Integer
            Return Rellenar(dataTable)
        End Function

        Public Function GetData() As DBMS_Evravel_DataSet.ConductoresDataTable
            Return Datos(Of DBMS_Evravel_DataSet.ConductoresDataTable)()
        End Function

        Public Function Insert(ByVal Nombre As String, ByVal Nombre_UNE As String, ByVal Tipo As String, ByVal Seccion As Double, ByVal ModuloElasticidad As Double,
                               ByVal Peso As Double, ByVal DiametroAparente As Double, ByVal CargaRotura As Double, ByVal CoeficienteDilatacion As Double,
                               ByVal Resistencia As Double, ByVal ZonaA1 As Double, ByVal ZonaA2 As Double, ByVal ZonaB1 As Double, ByVal ZonaB2 As Double,
                               ByVal ZonaB3 As Double, ByVal ZonaB4 As Double, ByVal ZonaC1 As Double, ByVal ZonaC2 As Double, ByVal ZonaC3 As Double,
                               ByVal ZonaC4 As Double) As Integer
            ' The arguments must follow the column order of ConductoresDataTable, because Insertar
            ' binds them by position.
            Return Insertar(Nombre, Nombre_UNE, Tipo, Seccion, ModuloElasticidad, Peso, DiametroAparente, CargaRotura, CoeficienteDilatacion, Resistencia,
                            ZonaA1, ZonaA2, ZonaB1, ZonaB2, ZonaB3, ZonaB4, ZonaC1, ZonaC2, ZonaC3, ZonaC4)
        End Function

        Public Function EliminarTodasLasTuplasConductores() As Integer
            Return EliminarTodas()
        End Function
    End Class

    Public Class AisladoresTableAdapter
        Inherits CatalogoTableAdapter

        Public Sub New()
            MyBase.New(MConfiguracion.CONFIG_SGBD, New DBMS_Evravel_DataSet.AisladoresDataTable())
        End Sub

        ''' <summary>Los mismos aisladores en otra SGBD, en una tabla de las mismas columnas (Aisladores_NL).</summary>
        Friend Sub New(ByVal cadenaConexion As String, ByVal tablaSGBD As String)
            ' Used by FEditarAisladoresNL to edit the NL catalogue with the same adapter and
            ' window.
            MyBase.New(cadenaConexion, New DBMS_Evravel_DataSet.AisladoresDataTable(), tablaSGBD)
        End Sub

        Public Function ObtenerTodasLasTuplasAisladores(ByVal dataTable As DataTable) As Integer
            Return Rellenar(dataTable)
        End Function

        Public Function GetData() As DBMS_Evravel_DataSet.AisladoresDataTable
            Return Datos(Of DBMS_Evravel_DataSet.AisladoresDataTable)()
        End Function

        Public Function Insert(ByVal Denominacion As String, ByVal Longitud As Double, ByVal SuperficieExpuesta As Double, ByVal Peso As Double) As Integer
            Return Insertar(Denominacion, Longitud, SuperficieExpuesta, Peso)
        End Function

        Public Function EliminarTodasLasTuplasAisladores() As Integer
            Return EliminarTodas()
        End Function
    End Class

End Namespace
