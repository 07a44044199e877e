' Stand-in for System.Data.OleDb over the Access/Jet engine, which is a Windows DLL and is not to be had here.
' Declared in the program's root namespace, so it wins over a file's "Imports System.Data.OleDb".
' The SQL is handed unchanged to SQLite (Mono.Data.Sqlite): the shipped .mdb files are SQLite databases.
' Only the members the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Public NotInheritable Class OleDbSchemaGuid
    Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
End Class

Public Class OleDbConnection
    Inherits DbConnection

    Private cadena As String = ""
    Friend ReadOnly Sqlite As New SqliteConnection()

    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Only the Data Source key is read. Unlike OleDbConnection, a string without a Provider
    ''' keyword is accepted, and Provider and every other key are ignored.
    ''' </summary>
    Public Overrides Property ConnectionString As String
        Get
            Return cadena
        End Get
        Set(value As String)
            cadena = value
            Sqlite.ConnectionString = "Data Source=" & RutaFichero(value) & ";FailIfMissing=True"
        End Set
    End Property

    ''' <summary>
    ''' The file named by "Data Source", with |DataDirectory| replaced as Jet does and each part of the
    ''' path matched without regard to case or to the direction of the slashes, as on Windows.
    ''' </summary>
    Friend Shared Function RutaFichero(ByVal connectionString As String) As String
        Dim builder As New DbConnectionStringBuilder()
        builder.ConnectionString = connectionString
        If Not builder.ContainsKey("Data Source") Then Return ""
        Dim ruta As String = builder("Data Source").ToString()
        If ruta.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
            Dim dir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
            If String.IsNullOrEmpty(dir) Then dir = AppDomain.CurrentDomain.BaseDirectory
            ruta = dir & "\" & ruta.Substring("|DataDirectory|".Length)
        End If
        Dim partes As String() = ruta.Replace("\"c, "/"c).Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim actual As String = If(ruta.Replace("\"c, "/"c).StartsWith("/"), "/", "")
        For Each parte As String In partes
            Dim siguiente As String = Path.Combine(actual, parte)
            If Not File.Exists(siguiente) AndAlso Not Directory.Exists(siguiente) AndAlso Directory.Exists(If(actual = "", ".", actual)) Then
                For Each entrada As String In Directory.GetFileSystemEntries(If(actual = "", ".", actual))
                    If String.Equals(Path.GetFileName(entrada), parte, StringComparison.OrdinalIgnoreCase) Then
                        siguiente = Path.Combine(actual, Path.GetFileName(entrada))
                        Exit For
                    End If
                Next
            End If
            actual = siguiente
        Next
        Return actual
    End Function

    Public Overrides ReadOnly Property Database As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Sqlite.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Sqlite.ServerVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Overrides Sub Open()
        Sqlite.Open()
    End Sub

    Public Overrides Sub Close()
        Sqlite.Close()
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Sqlite.ChangeDatabase(databaseName)
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Sqlite.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OleDbCommand("", Me)
    End Function

    ''' <summary>
    ''' Only the Tables schema: one row per user table (TABLE_TYPE "TABLE") or view ("VIEW"), with the
    ''' restriction on TABLE_NAME (index 2) and TABLE_TYPE (index 3) applied as OLE DB does.
    ''' </summary>
    Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
        ' Any schema other than Tables throws here, whereas OleDbConnection returns every schema
        ' rowset the provider offers.
        If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException(schema.ToString())
        ' OLE DB's Tables rowset also has TABLE_GUID, DESCRIPTION, TABLE_PROPID, DATE_CREATED and
        ' DATE_MODIFIED columns, which this table lacks.
        Dim tabla As New DataTable("Tables")
        For Each columna As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
            tabla.Columns.Add(columna, GetType(String))
        Next
        Using cmd As SqliteCommand = Sqlite.CreateCommand()
            ' Internal tables are left out entirely. Jet instead lists its own tables with the
            ' types "ACCESS TABLE" or "SYSTEM TABLE", so a TABLE_TYPE restriction for those types
            ' always yields nothing here.
            cmd.CommandText = "SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' ORDER BY name"
            Using lector As SqliteDataReader = cmd.ExecuteReader()
                While lector.Read()
                    Dim nombre As String = lector.GetString(0)
                    Dim tipo As String = lector.GetString(1).ToUpperInvariant()
                    If restrictions IsNot Nothing AndAlso restrictions.Length > 2 AndAlso restrictions(2) IsNot Nothing AndAlso Not String.Equals(restrictions(2).ToString(), nombre, StringComparison.OrdinalIgnoreCase) Then Continue While
                    If restrictions IsNot Nothing AndAlso restrictions.Length > 3 AndAlso restrictions(3) IsNot Nothing AndAlso restrictions(3).ToString() <> tipo Then Continue While
                    tabla.Rows.Add(Nothing, Nothing, nombre, tipo)
                End While
            End Using
        End Using
        Return tabla
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Sqlite.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class OleDbCommand
    Inherits DbCommand

    Private ReadOnly Sqlite As New SqliteCommand()
    Private conexion As OleDbConnection

    Public Sub New()
    End Sub

    Public Sub New(ByVal cmdText As String)
        Me.CommandText = cmdText
    End Sub

    Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
        Me.CommandText = cmdText
        Me.Connection = connection
    End Sub

    Public Overrides Property CommandText As String
        Get
            Return Sqlite.CommandText
        End Get
        Set(value As String)
            Sqlite.CommandText = value
        End Set
    End Property

    Public Overrides Property CommandTimeout As Integer
        Get
            Return Sqlite.CommandTimeout
        End Get
        Set(value As Integer)
            Sqlite.CommandTimeout = value
        End Set
    End Property

    Public Overrides Property CommandType As CommandType
        Get
            Return Sqlite.CommandType
        End Get
        Set(value As CommandType)
            Sqlite.CommandType = value
        End Set
    End Property

    Public Shadows Property Connection As OleDbConnection
        Get
            Return conexion
        End Get
        Set(value As OleDbConnection)
            conexion = value
            Sqlite.Connection = If(value Is Nothing, Nothing, value.Sqlite)
        End Set
    End Property

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return conexion
        End Get
        Set(value As DbConnection)
            Me.Connection = CType(value, OleDbConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Sqlite.Parameters
        End Get
    End Property

    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return Sqlite.Transaction
        End Get
        Set(value As DbTransaction)
            Sqlite.Transaction = CType(value, SqliteTransaction)
        End Set
    End Property

    ''' <summary>
    ''' This defaults to False here. On OleDbCommand it defaults to True.
    ''' </summary>
    Public Overrides Property DesignTimeVisible As Boolean

    ''' <summary>
    ''' This defaults to None here. OleDbCommand defaults to Both, so results of insert and update
    ''' commands are not mapped back to the row unless a caller sets it.
    ''' </summary>
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

    Public Overrides Sub Cancel()
        Sqlite.Cancel()
    End Sub

    Public Overrides Sub Prepare()
        Sqlite.Prepare()
    End Sub

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Sqlite.ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return Sqlite.ExecuteScalar()
    End Function

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return Sqlite.CreateParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Sqlite.ExecuteReader(behavior)
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Sqlite.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class OleDbDataAdapter
    Inherits DbDataAdapter

    Public Sub New()
    End Sub

    Public Sub New(ByVal selectCommand As OleDbCommand)
        Me.SelectCommand = selectCommand
    End Sub
End Class
