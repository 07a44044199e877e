Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports AxVECAD_OCXLib
Imports PosteWin_v4._0.MClases_Genericas

Namespace Drawing

''' <summary>La ventana de planos del programa (su instancia de My.Forms) sobre una línea hecha por la prueba.</summary>
Friend Module DibujoPruebas
    Friend ReadOnly Directorio As String = Path.Combine(Path.GetTempPath(), "dibujo_pruebas_" & Process.GetCurrentProcess().Id)
    Private Const Todo As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Un proyecto nuevo y la ventana de planos abierta (como al arrancar), con la cultura del programa.</summary>
    Friend Function AbrirPlanos() As FPlanos
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        MConfiguracionEjecutable.General.SetConfiguracionGeneral(New CConfiguracionGeneral())
        Dim planos As FPlanos = CType(Formulario("FPlanos"), FPlanos)
        planos.Show()
        Application.DoEvents()
        Return planos
    End Function

    Friend Function Formulario(nombre As String) As Form
        Dim t As Type = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.My.MyProject")
        Dim forms As Object = t.GetProperty("Forms", Todo).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(nombre).GetValue(forms), Form)
    End Function

    ''' <summary>Llama a un método (también Friend o Private) de un objeto del programa.</summary>
    Friend Function Llamar(obj As Object, metodo As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = obj.GetType().GetMethods(Todo).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(obj, args)
    End Function

    Friend Function Campo(obj As Object, nombre As String) As Object
        Return obj.GetType().GetField(nombre, Todo).GetValue(obj)
    End Function

    Friend Function Perfil(planos As FPlanos) As Object
        Return Llamar(planos, "GetPerfil")
    End Function

    ''' <summary>Los puntos topográficos como los deja la tabla de FEditarPuntosTopograficos: nombre, distancia parcial, ángulo, cota, zona y contaminación.</summary>
    Friend Function TablaPuntos(ParamArray filas()() As Object) As DataTable
        Dim tabla As New DataTable()
        For Each columna In {"Denominación", "Distancia", "Ángulo", "Cota", "Zona", "Nivel contaminación"}
            tabla.Columns.Add(columna)
        Next
        For Each fila In filas
            tabla.Rows.Add(fila)
        Next
        Return tabla
    End Function

    ''' <summary>Introduce en el perfil tres puntos (0, 120 y 200 m) con un giro de 30° en el del medio.</summary>
    Friend Sub IntroducirPuntos(planos As FPlanos)
        Llamar(Perfil(planos), "CargarTrazadoModUsuario", TablaPuntos({"P1", 0, 0, 100, "A", "Medio"}, {"P2", 120, 30, 105, "A", "Medio"}, {"P3", 80, 0, 98, "A", "Medio"}))
    End Sub

    ''' <summary>Un clic del ratón en el punto (x, z) del dibujo de un control de CAD, dado al control como lo da el usuario.</summary>
    Friend Sub Clic(gui As AxVecad, x As Double, z As Double, Optional boton As MouseButtons = MouseButtons.Left)
        Dim control As Control = gui.Controls(0)
        Dim p As System.Drawing.PointF = CType(Llamar(control, "ToWin", x, z), System.Drawing.PointF)
        Dim e As New MouseEventArgs(boton, 1, CInt(p.X), CInt(p.Y), 0)
        Llamar(control, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, CInt(p.X), CInt(p.Y), 0))
        Llamar(control, "OnMouseDown", e)
        Llamar(control, "OnMouseUp", e)
    End Sub
    ''' <summary>
    ''' Importa un plano .aipp como el botón Importar planos: un perfil de tres puntos (0, 120 y 200 m), la traza de la
    ''' planta con un giro de 30° y las entidades de planta dadas, y los apoyos dados ("x|altura", x en el dibujo: 1000 es el
    ''' origen); la ventana de equivalencias de capas se acepta tal cual.
    ''' </summary>
    Friend Function ImportarAIPP(planos As FPlanos, apoyos As String(), ParamArray planta() As String) As Boolean
        Directory.CreateDirectory(Directorio)
        Dim ruta As String = Path.Combine(Directorio, "importar.aipp")
        File.WriteAllLines(ruta, {"[AIPP]", "[USUARIO]", "1000|1000", "[PERFIL]", "3", "1000|500", "1120|505", "1200|498",
                                  "[CAPAS]", "2", "Traza|7|Continuous|0", "Textos|3|Continuous|0", "[USUARIO]", "Traza|0|0|0",
                                  "[PLANTA]", "[LWPOLYLINE]", "3|Traza|Continuous|False|7", "0|0", "120|0", "189.282|40"}.Concat(planta).Concat({"[APOYOS]", CStr(apoyos.Length)}).Concat(apoyos))
        Dim mdi As Form = Formulario("FControladorMDI")
        Using lector As New StreamReader(ruta)
            If Not CBool(Llamar(mdi, "EsFicheroCorrectoAIPP", lector)) Then Return False
            MConfiguracionEjecutable.General.Resetear(False)
            Return CBool(ConDialogoAceptado("FCapasCruzamientos", Function() planos.CargarPlanoAIPP(lector)))
        End Using
    End Function
    ''' <summary>Hace algo que abre diálogos del programa (el nombrado y mensajes) y los acepta tal como se abren.</summary>
    Friend Function ConDialogoAceptado(nombre As String, accion As Func(Of Object)) As Object
        Dim dialogo As Form = Formulario(nombre)
        Return ConDialogos(Sub(abierto) If abierto Is dialogo OrElse abierto.GetType().Name = "MessageBoxForm" Then abierto.DialogResult = DialogResult.OK, accion)
    End Function
    ''' <summary>Hace algo que abre diálogos modales y da cada uno, cuando ya se ve, a responder.</summary>
    Friend Function ConDialogos(responder As Action(Of Form), accion As Func(Of Object)) As Object
        Using reloj As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler reloj.Tick, Sub()
                                       For Each abierto As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If abierto.Visible AndAlso abierto.Modal Then responder(abierto)
                                       Next
                                   End Sub
            reloj.Start()
            Return accion()
        End Using
    End Function
    ''' <summary>Un doble clic del ratón en el punto (x, z) del dibujo de un control de CAD.</summary>
    Friend Sub DobleClic(gui As AxVecad, x As Double, z As Double)
        Clic(gui, x, z)
        Dim control As Control = gui.Controls(0)
        Dim p As System.Drawing.PointF = CType(Llamar(control, "ToWin", x, z), System.Drawing.PointF)
        Llamar(control, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, CInt(p.X), CInt(p.Y), 0))
    End Sub
    ''' <summary>Arrastra con el botón izquierdo desde (x1, z1) hasta (x2, z2) del dibujo, en diez pasos.</summary>
    Friend Sub Arrastrar(gui As AxVecad, x1 As Double, z1 As Double, x2 As Double, z2 As Double)
        Dim control As Control = gui.Controls(0)
        Dim a As System.Drawing.PointF = CType(Llamar(control, "ToWin", x1, z1), System.Drawing.PointF)
        Dim b As System.Drawing.PointF = CType(Llamar(control, "ToWin", x2, z2), System.Drawing.PointF)
        Llamar(control, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, CInt(a.X), CInt(a.Y), 0))
        Llamar(control, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(a.X), CInt(a.Y), 0))
        For paso As Integer = 1 To 10
            Llamar(control, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, CInt(a.X + (b.X - a.X) * paso / 10), CInt(a.Y + (b.Y - a.Y) * paso / 10), 0))
        Next
        Llamar(control, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(b.X), CInt(b.Y), 0))
    End Sub
End Module

End Namespace
