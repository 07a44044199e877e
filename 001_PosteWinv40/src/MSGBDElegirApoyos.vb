' Holds one shared connection, adapter, command and in-memory copy of the support database at
' module level. CargarSGBDEnMemoria opens the connection, copies every table into the DataSet
' once, then closes it. Later filtering works on that copy through EjecutarConsultaEnMemoria.
' EjecutarConsulta needs AbrirSGBD first, because CerrarSGBD clears the adapter.
Option Compare Text

Imports System.Data.OleDb
Imports PosteWin_v4._0.MConfiguracion

Module MSGBDElegirApoyos

    Private SGBD As OleDbConnection = Nothing
    Private da As OleDbDataAdapter = Nothing
    Private ds_sgbd As DataSet = Nothing
    Private selectCMD As OleDbCommand = Nothing

    'Cargamos todas las tablas en memoria
    Friend Function CargarSGBDEnMemoria() As Boolean
        Try
            ' Once the DataSet exists, later calls skip all database work and return True.
            If ds_sgbd Is Nothing AndAlso Not AbiertaSGBD() Then
                AbrirSGBD()
            End If

            If (ds_sgbd Is Nothing) Then
                'Selecionamos todas las tablas existentes en la SGBD
                Dim tables As DataTable = SGBD.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                'Creamos DS
                ds_sgbd = New DataSet
                For r As Integer = 0 To tables.Rows.Count - 1

                    'Selecionamos todos los registros ya que posterioremente se filtraran
                    selectCMD.CommandText = "SELECT * FROM `" & tables.Rows(r)("TABLE_NAME").ToString & "`"
                    da.SelectCommand = selectCMD
                    ' CommandTimeout is in seconds.
                    selectCMD.CommandTimeout = 30
                    da.Fill(ds_sgbd, tables.Rows(r)("TABLE_NAME").ToString)

                Next
                CerrarSGBD()
            End If
            Return True
        Catch ex As Exception
            ' Clearing the DataSet makes the next call reload it from scratch.
            ds_sgbd = Nothing
            CerrarSGBD()
            MsgBox("Error al crear la conexión con la base de datos.", MsgBoxStyle.Critical, "Error en S.G.B.D.")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns Boolean inside Object; False when no connection object exists yet.
    ''' </summary>
    Friend Function AbiertaSGBD()
        If SGBD IsNot Nothing Then
            If SGBD.State = ConnectionState.Open Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Friend Function AbrirSGBD()
        Try
            If Not AbiertaSGBD() Then
                'Establecemos la conexión con la SGBD
                SGBD = New OleDbConnection(CONEXION_SGBD_APOYOS)
                SGBD.Open()
                da = New OleDbDataAdapter()
                selectCMD = New OleDbCommand("", SGBD)
            End If
            Return True

        Catch ex As Exception
            MsgBox("Error al crear la conexión con la base de datos.", MsgBoxStyle.Critical, "Error en S.G.B.D.")
            Return False
        End Try
    End Function

    Friend Function EjecutarConsulta(ByVal consulta As String) As DataTable

        Dim ds As New DataSet()
        ' This local command hides the module-level one of the same name.
        Dim selectCMD As New OleDbCommand(consulta, SGBD)

        'Ejecutamos el comando contra la SGBD y devolvemos las lineas
        da.SelectCommand = selectCMD
        selectCMD.CommandTimeout = 30
        da.Fill(ds)

        ' Only the first result set is returned.
        Return ds.Tables(0)

    End Function

    Friend Sub ResetearCambiosSBGDEnMemoria()
        For Each tabla As DataTable In ds_sgbd.Tables
            ' Fill accepts its changes by default, so rejecting them restores the rows as they
            ' were loaded.
            tabla.RejectChanges()
        Next
    End Sub

    Friend Function EjecutarConsultaEnMemoria(ByVal tabla As String, ByVal clausulas As String, Optional ByVal ordenacion As String = "") As DataRow()
        ' Uses DataTable filter and sort expression syntax, not SQL, on a table loaded earlier.
        Return ds_sgbd.Tables(tabla).Select(clausulas, ordenacion)
    End Function


    Friend Sub CerrarSGBD()
        If AbiertaSGBD() Then
            SGBD.Close()
            ' Clearing these fields makes AbrirSGBD build fresh ones; a connection that exists but
            ' is not open is left untouched.
            SGBD = Nothing
            da = Nothing
            selectCMD = Nothing
        End If
    End Sub

End Module
