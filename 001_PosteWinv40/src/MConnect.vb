Option Compare Text
#Region "Librerias importadas"
Imports System.Net
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.ComponentModel
Imports System.Threading
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MMensajes_Connect
Imports PosteWin_v4._0.MConfigRegistro
Imports PosteWin_v4._0.FConnecting
#End Region


''' <summary>
''' Runs the startup login on a background worker: it collects the machine's network adapter
''' addresses, looks them up in the user table, then records an access, refuses entry, or shows a
''' registration dialog and inserts a new user. Each step is reported to FConnecting. The worker
''' thread and the UI thread share usrLogin, usrAutentificado, registroNuevoCancelado and
''' esperandoSincronizacion, and the worker blocks after every report until the UI handler has run.
''' </summary>
Module MConnect
#Region "Atributos privados."

    ''' <summary>
    ''' Set True only after an access row is inserted, or by Login;
    ''' backgroundWorker_RunWorkerCompleted reads it to choose between closing FConnecting and
    ''' offering a retry.
    ''' </summary>
    Private usrAutentificado As Boolean = False
    ''' <summary>
    ''' Set by the UI handler when the registration dialog does not return OK; the worker reads it
    ''' as soon as its blocking report of step 100 returns.
    ''' </summary>
    Private registroNuevoCancelado As Boolean = False
    ''' <summary>
    ''' Handshake flag: the worker sets it before each progress report and spins until
    ''' backgroundWorker_ProgressChanged clears it.
    ''' </summary>
    Private esperandoSincronizacion As Boolean = False

    ''' <summary>
    ''' Table names are chosen once, when the module initializes, from General.EsModoNL(): indexes 0
    ''' and 2 when it is False, 1 and 3 when it is True, so a later change of mode is not seen.
    ''' </summary>
    Private tabla_usr As String = If(Not General.EsModoNL(), REG_TABLAS(0), REG_TABLAS(1))
    Private tabla_accesos As String = If(Not General.EsModoNL(), REG_TABLAS(2), REG_TABLAS(3))

#End Region

#Region "Estructuras"
    Public Structure StructureUsrLogin
        Dim nombre As String
        Dim apellidos As String
        Dim empresa As String
        Dim eMail As String
        Dim habilitado As Boolean
        Dim id As Long
    End Structure

    ''' <summary>
    ''' Shared by the worker and the UI thread; an id of -1 means no user is loaded.
    ''' </summary>
    Private usrLogin As StructureUsrLogin
#End Region

#Region "Métodos inicio de sesión"
    ''' <summary>
    ''' Builds a semicolon-joined list of physical addresses; two qualifying adapters give "A;B". It
    ''' throws when no network is available, so the worker's catch reports step 8.
    ''' </summary>
    Private Function ObtenerMACs() As String
        If (Not Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()) Then
            Throw New Exception()
        End If

        Dim macs As Net.NetworkInformation.NetworkInterface() = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        Dim resultadoMacs As String = ""

        For Each mac In macs
            If mac.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Tunnel OrElse _
                mac.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Loopback OrElse _
                mac.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ppp Then
                Continue For
            End If

            ' Besides the skipped interface types, it drops empty addresses, adapters whose
            ' description contains "Virtual" in any letter case, and one fixed address string.
            If Not String.IsNullOrEmpty(mac.GetPhysicalAddress().ToString()) AndAlso Not mac.Description.IndexOf("Virtual", 0, StringComparison.CurrentCultureIgnoreCase) >= 0 AndAlso Not mac.GetPhysicalAddress().ToString().Equals("00000000000000E0") Then
                resultadoMacs += If(String.IsNullOrEmpty(resultadoMacs), "", ";") + mac.GetPhysicalAddress().ToString()
            End If
        Next mac

        ' "SIN_MAC" is returned when nothing qualifies, and that literal is then searched for and
        ' stored as the MACs value.
        Return If(String.IsNullOrEmpty(resultadoMacs), "SIN_MAC", resultadoMacs)
    End Function

    ''' <summary>
    ''' Comprueba las interfaces macs. NOTA: solo carga los datos del usuario en la variable usrLogin.
    ''' </summary>
    Private Function ComprobarEstadoRegistro(ByRef conexion As MySqlConnection, macs As String) As EstadoRegistro
        Dim reader As MySqlDataReader = Nothing
        Dim query As String
        Dim cmd As MySqlCommand

        ' Addresses are tried in order, and the first row whose MACs column contains one as a
        ' substring (LIKE '%mac%') wins, so a user registered with several addresses matches on
        ' any one of them.
        For Each mac As String In macs.Split(";")
            query = "SELECT * FROM " & tabla_usr & " WHERE MACs LIKE @mac"
            cmd = New MySqlCommand(query, conexion)
            cmd.Parameters.AddWithValue("@mac", "%" & mac & "%")
            reader = cmd.ExecuteReader()

            If reader.Read() Then

                usrLogin.id = reader("id")
                usrLogin.nombre = reader("nombre")
                usrLogin.apellidos = reader("apellidos")
                usrLogin.empresa = reader("empresa")
                usrLogin.eMail = reader("eMail")
                usrLogin.habilitado = reader("habilitado")

                ' The reader is closed before returning because the caller runs further commands
                ' on the same connection, which allows only one open reader.
                If Not reader Is Nothing AndAlso Not reader.IsClosed Then
                    reader.Close()
                End If

                Return If(usrLogin.habilitado, EstadoRegistro.REGISTRADO_HABILITADO, EstadoRegistro.REGISTRADO_DESHABILITADO)
            End If

            If Not reader Is Nothing AndAlso Not reader.IsClosed Then
                reader.Close()
            End If
        Next
        ' Also reached when macs yields no matching row for any address.
        Return EstadoRegistro.NO_REGISTRADO
    End Function

    ''' <summary>
    ''' Returns True when the insert affected a row; every successful login adds one row to the
    ''' access table for that user id.
    ''' </summary>
    Private Function IncrementarAcceso(ByRef conexion As MySqlConnection, id As Long) As Object
        Dim cmd As MySqlCommand = Nothing
        Dim query As String = "INSERT INTO " & tabla_accesos & " (usr_id) VALUES (@usr_id)"

        cmd = New MySqlCommand(query, conexion)
        cmd.Parameters.AddWithValue("@usr_id", id)

        Return If(cmd.ExecuteNonQuery > 0, True, False)
    End Function

    ''' <summary>
    ''' Nothing or empty strings are stored as SQL NULL instead of "".
    ''' </summary>
    Private Function ComprobarCampoNuloMysql(campoMysql As String) As Object
        Return If((String.IsNullOrEmpty(campoMysql)), CObj(DBNull.Value), campoMysql)
    End Function

    ''' <summary>
    ''' Returns the new auto-increment id, or -1 when no row was inserted. The notification mail
    ''' goes out only when the id is above 0, and an exception from sending it propagates to the
    ''' worker's catch.
    ''' </summary>
    Private Function RegistrarUsuario(ByRef conexion As MySqlConnection, nombre As String, apellidos As String, eMail As String, empresa As String, macs As String) As Long

        Dim resultado As Long = -1

        Dim cmd As MySqlCommand = Nothing
        Dim query As String = "INSERT INTO " + tabla_usr + " (nombre,apellidos,empresa,eMail,MACs) VALUES (@nombre,@apellidos,@empresa,@eMail,@MACs)"

        cmd = New MySqlCommand(query, conexion)
        cmd.Parameters.AddWithValue("@nombre", ComprobarCampoNuloMysql(nombre))
        cmd.Parameters.AddWithValue("@apellidos", ComprobarCampoNuloMysql(apellidos))
        cmd.Parameters.AddWithValue("@empresa", ComprobarCampoNuloMysql(empresa))
        cmd.Parameters.AddWithValue("@eMail", ComprobarCampoNuloMysql(eMail))
        cmd.Parameters.AddWithValue("@MACs", ComprobarCampoNuloMysql(macs))

        If cmd.ExecuteNonQuery > 0 Then
            resultado = cmd.LastInsertedId

            If resultado > 0 Then
                EnviarEMail(nombre, apellidos, eMail, empresa, macs, resultado)
            End If
        End If

        Return resultado
    End Function
#End Region

#Region "Conexión en segundo plano sincronizada con FConnect"
    ''' <summary>
    ''' A new worker is created on every call, both for the first attempt and from
    ''' BReintentar_Click. Progress values are indexes into PASOS_REGISTRO, except 100, which opens
    ''' the registration dialog.
    ''' </summary>
    Friend Sub LanzarHiloLogin()
        Dim backgroundWorker As New BackgroundWorker()
        backgroundWorker.WorkerSupportsCancellation = False
        backgroundWorker.WorkerReportsProgress = True

        AddHandler backgroundWorker.DoWork, AddressOf backgroundWorker_DoWork
        AddHandler backgroundWorker.ProgressChanged, AddressOf backgroundWorker_ProgressChanged
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf backgroundWorker_RunWorkerCompleted

        backgroundWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Puts the form back into its connecting state, then starts a fresh worker.
    ''' </summary>
    Private Sub BReintentar_Click(sender As Object, e As EventArgs)
        FConnecting.UseWaitCursor = True
        FConnecting.BReintentar.Enabled = False
        FConnecting.PBConectando.Enabled = True
        FConnecting.ResetearMensajes()

        LanzarHiloLogin()
    End Sub

    ''' <summary>
    ''' Marks the user as authenticated and returns True without contacting the server.
    ''' </summary>
    Friend Function Login() As Boolean
        usrAutentificado = True
        Return usrAutentificado
    End Function

    ''' <summary>
    ''' Clears usrLogin after a failure; the id goes back to the "no user" value of -1.
    ''' </summary>
    Private Sub ResetearUsuarioLogeado()
        usrLogin.nombre = ""
        usrLogin.apellidos = ""
        usrLogin.empresa = ""
        usrLogin.eMail = ""
        usrLogin.id = -1
        usrLogin.habilitado = False
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It connects, opens a transaction, looks up the addresses, then
    ''' records an access, reports a denial, or registers a new user, and it commits only when no
    ''' exception occurs.
    ''' </summary>
    Private Sub backgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim bg As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim debeRegistrarse As Boolean

        Dim conexion As MySqlConnection = Nothing
        Dim transaccionSql As MySqlTransaction = Nothing

        Try
            EnviarEstadoSincronizado(bg, 0) 'Estableciendo conexcion ...
            ' The addresses are read before the connection opens, so a machine without a network
            ' fails straight into the catch.
            Dim macs As String = ObtenerMACs()

            conexion = New MySqlConnection()
            conexion.ConnectionString = "server=db.servidor.example;" & "user id=<DB_USER>;" & "password=<DB_PASSWORD>;" & "port=3306;" & "database=<DB_NAME>;"

            conexion.Open()
            EnviarEstadoSincronizado(bg, 1) 'Conexion establecida ...

            transaccionSql = conexion.BeginTransaction(IsolationLevel.ReadCommitted)
            EnviarEstadoSincronizado(bg, 2) 'Comprobando permisos de acceso ...

            ' Resets the id so that no earlier value survives into this attempt.
            usrLogin.id = -1

            Select Case ComprobarEstadoRegistro(conexion, macs)
                Case EstadoRegistro.REGISTRADO_HABILITADO
                    If IncrementarAcceso(conexion, usrLogin.id) Then
                        EnviarEstadoSincronizado(bg, 3) 'Autorizado
                        usrAutentificado = True
                    Else
                        EnviarEstadoSincronizado(bg, 5) 'Error actualizando
                        usrAutentificado = False
                    End If

                ' A disabled user leaves usrAutentificado as it was, so the completion handler
                ' offers a retry unless it was already True.
                Case EstadoRegistro.REGISTRADO_DESHABILITADO
                    EnviarEstadoSincronizado(bg, 4) 'Acceso denegado
                Case EstadoRegistro.NO_REGISTRADO
                    'no está registrado
                    EnviarEstadoSincronizado(bg, 6) 'Se va a realizar un nuevo registro ...
                    registroNuevoCancelado = False
                    ' This call blocks until the dialog closes on the UI thread. Afterwards
                    ' usrLogin holds the typed data, or registroNuevoCancelado is True.
                    EnviarEstadoSincronizado(bg, 100)

                    If registroNuevoCancelado Then ' Se ha cancelado el registro
                        EnviarEstadoSincronizado(bg, 9)
                    Else ' se ha realizado el nuevo registro
                        EnviarEstadoSincronizado(bg, 7)
                        ' eMail is passed before empresa, which matches the order of
                        ' RegistrarUsuario's parameters.
                        usrLogin.id = RegistrarUsuario(conexion, usrLogin.nombre, usrLogin.apellidos, usrLogin.eMail, usrLogin.empresa, macs)
                        EnviarEstadoSincronizado(bg, 2)
                        ' If the insert produced no id, no access is recorded and the last step
                        ' shown is 2.
                        If usrLogin.id > 0 Then
                            If IncrementarAcceso(conexion, usrLogin.id) Then
                                EnviarEstadoSincronizado(bg, 3) 'Autorizado
                                usrAutentificado = True
                            Else
                                EnviarEstadoSincronizado(bg, 5) 'Error actualizando
                                usrAutentificado = False
                            End If
                        End If
                    End If
            End Select

            transaccionSql.Commit()

        Catch ex As Exception
            ' Any exception ends here, whether from the network check, opening the connection, a
            ' query or sending the mail.
            EnviarEstadoSincronizado(bg, 8) 'Error de conexion.... lanzando modo sin conexion
            If Not transaccionSql Is Nothing Then
                transaccionSql.Rollback()
            End If
            ResetearUsuarioLogeado()
            Return
        Finally
            If Not transaccionSql Is Nothing Then
                transaccionSql = Nothing
            End If

            If Not conexion Is Nothing AndAlso conexion.State = ConnectionState.Open Then
                conexion.Close()
            End If

            conexion = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' ReportProgress runs the handler on the UI thread, and the loop polls every 100 ms until that
    ''' handler clears the flag. This shows the steps one at a time and lets the worker read the
    ''' values the dialog sets. The flag is raised before reporting so the handler cannot clear it
    ''' before the wait begins.
    ''' </summary>
    Private Sub EnviarEstadoSincronizado(ByRef bgw As BackgroundWorker, estado As Integer)
        esperandoSincronizacion = True
        bgw.ReportProgress(estado)

        While esperandoSincronizacion
            Thread.Sleep(100)
        End While
    End Sub

    Private Sub backgroundWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        Dim percent As Integer = e.ProgressPercentage

        ' Any value other than 100 shows the matching message; for example, 3 inserts
        ' PASOS_REGISTRO(3), "Acceso AUTORIZADO.".
        If percent <> 100 Then ' FConnect
            FConnecting.InsertarMensaje(MMensajes_Connect.PASOS_REGISTRO(percent))
        Else ' FRegistro
            Dim resultFRegistro As DialogResult

            FConnecting.PBConectando.Enabled = False
            ' The dialog is shown modally on the UI thread while the worker waits.
            resultFRegistro = FRegistro.ShowDialog()

            If resultFRegistro = DialogResult.OK Then
                usrLogin.nombre = FRegistro.GetNombre
                usrLogin.apellidos = FRegistro.GetApellidos
                usrLogin.empresa = FRegistro.GetEmpresa
                usrLogin.eMail = FRegistro.GetEMail
                ' habilitado is set only in memory; RegistrarUsuario does not write that column.
                usrLogin.habilitado = True

                FConnecting.PBConectando.Enabled = True
            Else
                registroNuevoCancelado = True
            End If
        End If
        ' Cleared on every path, which releases the waiting worker.
        esperandoSincronizacion = False
    End Sub

    Private Sub backgroundWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        ' On failure it re-enables retry and drops the wait cursor. On success it pauses the UI
        ' thread for 500 ms, then sets FConnecting's DialogResult to OK.
        If Not usrAutentificado Then
            FConnecting.PBConectando.Enabled = False
            FConnecting.BReintentar.Enabled = True
            FConnecting.UseWaitCursor = False
        Else
            Threading.Thread.Sleep(500)
            FConnecting.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#Region "Otros métodos"

    ''' <summary>
    ''' Sends an HTML mail built from SMTP_BODY. Placeholder {0} becomes "" in NL mode and "NO "
    ''' otherwise, which gives "Versión internacional" or "Versión NO internacional"; the time is
    ''' formatted as day/month/year.
    ''' </summary>
    Private Sub EnviarEMail(nombre As String, apellidos As String, eMail As String, empresa As String, macs As String, id As Long)
        Dim smtpClient As New SmtpClient()
        Dim msg As MailMessage = New MailMessage()

        smtpClient.Credentials = New NetworkCredential("registro@correo.example", "<SMTP_PASSWORD>")
        smtpClient.Port = 587
        smtpClient.EnableSsl = False
        smtpClient.Host = "smtp.correo.example"

        msg = New MailMessage
        msg.From = New MailAddress("registro@correo.example")
        msg.To.Add("registro@correo.example")
        msg.Subject = REG_MSG.SMTP_TITLE

        msg.Body = String.Format(REG_MSG.SMTP_BODY, If(General.EsModoNL(), "", "NO "), nombre, apellidos, empresa, eMail, id, Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))

        msg.IsBodyHtml = True
        smtpClient.Send(msg)
    End Sub

    ''' <summary>
    ''' Returns 32 lowercase hex characters, because each of the 16 digest bytes is written as two
    ''' digits with "x2".
    ''' </summary>
    Private Function ObtenerMD5(input As String)
        'MD5 digest
        Dim md5 As MD5 = MD5.Create()
        Dim inputBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
        Dim hash As Byte() = md5.ComputeHash(inputBytes)

        Dim sb As Text.StringBuilder = New Text.StringBuilder()

        For i = 0 To hash.Length - 1
            sb.Append(hash(i).ToString("x2"))
        Next

        Return sb.ToString
    End Function
#End Region
End Module
