Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Plays a user on the program's modal dialogs: each step waits until a shown form of its type is
''' open and then runs on that form's message loop; message boxes met on the way are recorded
''' (title: text) and answered. The program reads decimals with a comma, so it runs under es-ES.
''' </summary>
Friend Class Usuario
    Private ReadOnly pasos As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly reloj As New System.Windows.Forms.Timer With {.Interval = 40}
    Private esperas As Integer
    Private arriba As Form
    Public ReadOnly Mensajes As New List(Of String)
    Public Property RespuestaMensajes As DialogResult = DialogResult.OK
    Private fallo As Exception

    Public Function Luego(Of T As Form)(accion As Action(Of T)) As Usuario
        pasos.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) accion(DirectCast(f, T))))
        Return Me
    End Function

    Public Function Ejecutar(mostrar As Func(Of DialogResult)) As DialogResult
        ' The program saves its settings into the Config folder shipped beside it (here, beside the test host),
        ' and reads the shipped article-30 parameters from there.
        IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Config"))
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config", "Parámetros de cálculo articulo 30.dat"),
                     IO.Path.Combine(Application.StartupPath, "Config", "Parámetros de cálculo articulo 30.dat"), True)
        Dim cultura = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        AddHandler reloj.Tick, AddressOf Paso
        AddHandler Application.ThreadException, AddressOf Fallar
        reloj.Start()
        Dim resultado As DialogResult
        Try
            resultado = mostrar()
        Finally
            reloj.Stop()
            RemoveHandler Application.ThreadException, AddressOf Fallar
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
        If fallo IsNot Nothing Then Throw New Exception("Un paso falló", fallo)
        Assert.True(pasos.Count = 0, "Pasos sin ejecutar: " & pasos.Count & " " & String.Join(" | ", Mensajes))
        Return resultado
    End Function

    ''' <summary>An exception that reaches the window loop ends the run: the open dialogs are closed.</summary>
    Private Sub Fallar(sender As Object, e As ThreadExceptionEventArgs)
        If fallo Is Nothing Then fallo = e.Exception
        pasos.Clear()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(v) v.Visible).Reverse().ToList()
            f.Close()
        Next
    End Sub

    Private Sub Paso(sender As Object, e As EventArgs)
        esperas += 1
        Dim abiertas = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim caja = abiertas.FirstOrDefault(Function(f) f.GetType().FullName.Contains("MessageBox"))
        If caja IsNot Nothing Then
            Dim texto = caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Mensajes.Add(caja.Text & ": " & If(texto Is Nothing, "", CStr(texto.GetValue(caja))))
            caja.DialogResult = RespuestaMensajes
        ElseIf esperas > 250 Then
            ' About ten seconds with nothing to do: the dialogs are closed so the test fails
            ' instead of hanging.
            Fallar(Me, New ThreadExceptionEventArgs(New TimeoutException("Sin pasos posibles en: " & String.Join(", ", abiertas.Select(Function(f) f.Name)))))
        ElseIf pasos.Count > 0 Then
            Dim siguiente = pasos.Peek()
            ' Only the dialog on top takes input, as with a real user; a dialog that has just come
            ' back on top gets its input a tick later, once the one closed over it has ended its
            ' ShowDialog.
            Dim destino = abiertas.LastOrDefault()
            Dim yaArriba = destino Is arriba
            arriba = destino
            If yaArriba AndAlso destino IsNot Nothing AndAlso destino.GetType() Is siguiente.Key Then
                pasos.Dequeue()
                esperas = 0
                destino.BeginInvoke(New Action(Sub()
                                                   Try
                                                       siguiente.Value.Invoke(destino)
                                                   Catch ex As Exception
                                                       Fallar(Me, New ThreadExceptionEventArgs(ex))
                                                   End Try
                                               End Sub))
            End If
        End If
    End Sub
End Class

Friend Module Controles
    ''' <summary>The form's control of that name, at any depth.</summary>
    <Runtime.CompilerServices.Extension()>
    Public Function Buscar(Of C As Control)(f As Form, nombre As String) As C
        Return DirectCast(f.Controls.Find(nombre, True).First(), C)
    End Function

    ''' <summary>Types a value into a box, and moves the focus on so its Leave check runs.</summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub Escribir(f As Form, nombre As String, valor As String)
        Dim caja = f.Buscar(Of Control)(nombre)
        caja.Focus()
        caja.Text = valor
        f.SelectNextControl(caja, True, True, True, True)
    End Sub

    ''' <summary>Types a value into a grid cell through its editor, as a user does, and ends the edit.</summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub Escribir(dgv As DataGridView, fila As Integer, columna As Integer, valor As String)
        dgv.CurrentCell = dgv.Rows(fila).Cells(columna)
        dgv.BeginEdit(True)
        If dgv.EditingControl IsNot Nothing Then
            dgv.EditingControl.Text = valor
            dgv.NotifyCurrentCellDirty(True)
        Else
            dgv.CurrentCell.Value = valor
        End If
        dgv.EndEdit()
    End Sub

    ''' <summary>Clicks a button, or a tool strip button, of that name.</summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub Pulsar(f As Form, nombre As String)
        Dim boton = f.Controls.Find(nombre, True).OfType(Of Button)().FirstOrDefault()
        If boton IsNot Nothing Then
            boton.PerformClick()
        Else
            Descendientes(f).OfType(Of ToolStrip)().SelectMany(Function(b) b.Items.Find(nombre, True)).First().PerformClick()
        End If
    End Sub

    Friend Function Descendientes(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) {h}.Concat(Descendientes(h)))
    End Function
End Module
