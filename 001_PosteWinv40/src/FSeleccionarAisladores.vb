Option Compare Text

Public Class FSeleccionarAisladores

#Region "Variables"
    Private listadoAisladoresOriginal As List(Of MClases_Genericas.CAislador)
    Private listadoAisladoresCopia As New List(Of MClases_Genericas.CAislador)
    Private esPrimeraVez As Boolean = True
#End Region

#Region "Metodos"
    Public Sub New()
        Me.InitializeComponent()
        ' Under Mono the buttons strip docked at the bottom shrank to its border when it sized itself (its buttons are
        ' anchored to its bottom), so Aceptar and Cancelar were out of sight: there it keeps its designed size.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Me.PanelBotones.AutoSize = False
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub


    ''' <summary>
    ''' Shadows does not override, so this loading runs only when the call is made through an
    ''' FSeleccionarAisladores reference; a call through a Form reference shows the dialog without
    ''' refreshing the lists.
    ''' </summary>
    Public Shadows Function ShowDialog()
        listadoAisladoresOriginal = MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea

        Me.AisladoresTableAdapter.ObtenerTodasLasTuplasAisladores(Me.DBMS_Evravel_DataSet.Aisladores)
        ' All edits, additions and removals go to listadoAisladoresCopia;
        ' listadoAisladoresOriginal is rewritten only in BAceptar_Click, so closing any other way
        ' leaves it as it was.
        ClonarListasAisladores(listadoAisladoresOriginal, listadoAisladoresCopia)
        CargarListaAisladoresEnDGVLinea()
        ' Runs after the line grid is filled, because the remove button state reads the row
        ' colours set there.
        VerificarBotonesDisponibles()
        VerificarBotonesEnLinea()
        DGVAisladoresEnLinea.Select()
        Return MyBase.ShowDialog
    End Function

    Private Sub ClonarListasAisladores(ByRef listaOriginal As List(Of MClases_Genericas.CAislador), ByRef listaClonada As List(Of MClases_Genericas.CAislador))
        listaClonada.Clear()
        For Each aislador As MClases_Genericas.CAislador In listaOriginal
            listaClonada.Add(aislador.clonar)
        Next
    End Sub

    Private Sub CargarListaAisladoresEnDGVLinea()
        Dim aislador As MClases_Genericas.CAislador = Nothing
        Dim conductorEnLinea As Object = Nothing
        Dim i As Integer = 0
        Dim esSuspension As Boolean = False
        Dim listaEnLinea As Object = Nothing
        '#############################################################################################################################
        'DESCRIPCION: 
        'Carga la lista de aisladores en el DGV
        'El DGV tiene ordenarColumna deshabilitado, para mantener el mismo ordenarColumna que el DGV disponibles.
        'Los aisladores usados por algún conductor en línea se resaltan de color

        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        DGVAisladoresEnLinea.Rows.Clear()
        listaEnLinea = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea

        ' Row l of the line grid always matches entry l of listadoAisladoresCopia; the remove and
        ' edit handlers index the list by the grid row index.
        For l As Integer = 0 To listadoAisladoresCopia.Count - 1
            aislador = listadoAisladoresCopia(l)
            DGVAisladoresEnLinea.Rows.Add(aislador.GetDenominacion)

            ' Reset for each insulator so a match on the previous row does not carry over.
            i = 0 : esSuspension = False
            ' Stops at the first conductor whose tie or suspension insulator has the same
            ' denomination. With Option Compare Text, the match ignores case.
            While Not esSuspension AndAlso i < listaEnLinea.Count
                conductorEnLinea = listaEnLinea(i)

                'Aisladores de amarre o de suspension
                If conductorEnLinea.GetAisladorAmarre.GetDenominacion = aislador.GetDenominacion OrElse conductorEnLinea.GetAisladorSuspension.GetDenominacion = aislador.GetDenominacion Then
                    DGVAisladoresEnLinea.Rows(l).DefaultCellStyle.BackColor = Color.Red
                    DGVAisladoresEnLinea.Rows(l).DefaultCellStyle.ForeColor = Color.Yellow
                    DGVAisladoresEnLinea.Rows(l).DefaultCellStyle.SelectionBackColor = Color.Red
                    DGVAisladoresEnLinea.Rows(l).DefaultCellStyle.SelectionForeColor = Color.Yellow
                    esSuspension = True
                Else
                    i = i + 1
                End If
            End While
        Next
    End Sub

    Private Sub VerificarBotonesEnLinea()
        '#############################################################################################################################
        'DESCRIPCION: Verifica el estado de ciertos botones dependiendo de ciertos criterios durante el acceso al formulario
        'los criterios son: Exisitir al menos un aislador en linea durante el uso del formulario
        'con ciertos botones, cuando no se cumplen los criterios son deshabilitados
        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        If DGVAisladoresEnLinea.Rows.Count > 0 Then
            BEditAisladorEnLinea.Enabled = True

        Else
            BEditAisladorEnLinea.Enabled = False
        End If

        'Verifica el estado del boton eliminar aislador de linea
        HabilitarONOBotonEliminarAisladorEnLinea()
    End Sub

    Private Sub VerificarBotonesDisponibles()
        '#############################################################################################################################
        'DESCRIPCION: Verifica el estado de ciertos botones dependiendo de ciertos criterios durante el acceso al formulario
        'los criterios son: Exisitir al menos un aislador disponible durante el uso del formulario
        'con ciertos botones, cuando no se cumplen los criterios son deshabilitados
        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        If Me.DBMS_Evravel_DataSet.Aisladores.Rows.Count > 0 Then
            BAnadirAisladorALinea.Enabled = True
            BEditAisladorDisponible.Enabled = True
            BAceptar.Enabled = True

        Else
            BAnadirAisladorALinea.Enabled = False
            BEditAisladorDisponible.Enabled = False
            BAceptar.Enabled = False
        End If
    End Sub

    Private Sub BAnadirCond_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAnadirAisladorALinea.Click
        '#############################################################################################################################
        'DESCRIPCION:Se encarga de anadir un aislador a linea
        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        Dim aislador As MClases_Genericas.CAislador

        If Me.DGVAisladoresDisponibles.CurrentRow IsNot Nothing Then
            ' Duplicates are detected by denomination alone, without regard to case.
            If Not ExisteAisladorEnLinea(Me.DGVAisladoresDisponibles.CurrentRow.Cells(0).Value) Then
                aislador = ObtenerAislador(Me.DGVAisladoresDisponibles.CurrentRow.Cells(0).Value)
                listadoAisladoresCopia.Add(aislador)
                DGVAisladoresEnLinea.Rows.Add(aislador.GetDenominacion)
                'Selecciona el nuevo aislador añadido
                DGVAisladoresEnLinea.Rows(DGVAisladoresEnLinea.Rows.Count - 1).Cells(0).Selected = True
                VerificarBotonesEnLinea()
            Else
                MsgBox(String.Format("El aislador '{0}' , ya se encuentra en línea.", Me.DGVAisladoresDisponibles.CurrentRow.Cells(0).Value), MsgBoxStyle.Critical, "Error en duplicado")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new CAislador from the first catalogue row with this denomination. Single quotes
    ''' are doubled so a name with an apostrophe still forms a valid Select filter.
    ''' </summary>
    Private Function ObtenerAislador(ByVal denominacion As String) As MClases_Genericas.CAislador
        Dim rows() As DataRow
        Dim DataRow As DataRow
        Dim aislador As MClases_Genericas.CAislador
        '#############################################################################################################################
        'DESCRIPCION:
        'Lee la tabla de la BD y ajusta los datos en una clase que se encarga de almacenar la informacion del aislador' 

        'ENTRADAS:
        'denominación: String que almacena la denominacion del aislador en la tabla actual
        'SALIDAS:
        'aislador: Elemento de la clase CAislador con los datos ya introducidos en la BD
        '#############################################################################################################################

        rows = Me.DBMS_Evravel_DataSet.Tables("Aisladores").Select("Denominación='" + Replace(denominacion, "'", "''") + "'")
        ' Returns Nothing when no row matches.
        If rows.Length > 0 Then
            DataRow = rows(0)
            aislador = New MClases_Genericas.CAislador
            aislador.SetDenominacion(DataRow.Item("Denominación").ToString)
            aislador.SetLongitud(DataRow.Item("Longitud (m)"))
            aislador.SetSuperficieExpuesta(DataRow.Item("Superficie expuesta (m²)"))
            aislador.SetPeso(DataRow.Item("Peso (kg)"))
            Return aislador
        Else
            Return Nothing
        End If
    End Function

    Private Sub BQuitarAisladorDeLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEliminarAisladorDeLinea.Click
        '#############################################################################################################################
        'DESCRIPCION: Elimina de la lista de aisladores en linea un aislador
        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        If DGVAisladoresEnLinea.CurrentRow IsNot Nothing Then
            listadoAisladoresCopia.RemoveAt(DGVAisladoresEnLinea.CurrentRow.Index)
            ' The grid row is removed after the list entry on purpose. Removing the grid row moves
            ' CurrentRow, so reversing the order would drop the wrong list entry. With [A, B, C]
            ' and row 1 selected, list-first removes B from both; grid-first would remove B from
            ' the grid and then C from the list.
            DGVAisladoresEnLinea.Rows.RemoveAt(DGVAisladoresEnLinea.CurrentRow.Index)
            VerificarBotonesEnLinea()
        End If
    End Sub

    Private Function ExisteAisladorEnLinea(ByVal denominacion As String) As Boolean
        '#############################################################################################################################
        'DESCRIPCION: Comprueba si ya existe en la linea un aislador
        'ENTRADAS: 
        'denominacion: denominacion del aislador a comprobar 'SALIDAS: 
        'existe: Devuelve una condicional almacenada en un variable booleana
        '#############################################################################################################################
        Dim existe As Boolean = False
        Dim i As Integer = 0
        ' Linear search that stops at the first entry whose denomination matches, compared without
        ' regard to case.
        While Not existe And i < listadoAisladoresCopia.Count
            If listadoAisladoresCopia(i).GetDenominacion = denominacion Then
                existe = True
            Else
                i = i + 1
            End If
        End While
        Return existe
    End Function

    Private Sub BEditCondDisponible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEditAisladorDisponible.Click
        '#############################################################################################################################
        'DESCRIPCION: Llama al formulario designado a la edición de los aisladores, pasando los datos del DGV hacia es formulario
        'ENTRADAS: Ninguna
        'SALIDAS: Ninguna
        '#############################################################################################################################
        Dim aislador As MClases_Genericas.CAislador

        If Me.DGVAisladoresDisponibles.CurrentRow IsNot Nothing Then
            aislador = ObtenerAislador(Me.DGVAisladoresDisponibles.CurrentRow.Cells(0).Value)
            FPropiedadesAislador.ShowDialog(aislador)
        End If
    End Sub

    Private Sub FSeleccionarAisladores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The working copy is emptied on every close; ShowDialog refills it from the original on
        ' the next opening.
        listadoAisladoresCopia.Clear()
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Clears listadoAisladoresOriginal and refills it with clones of the working list, so
        ' later edits in this form do not reach it.
        ClonarListasAisladores(listadoAisladoresCopia, listadoAisladoresOriginal)
        ' The catalogue editor is refreshed only if it is currently shown.
        If FEditarAisladores.Visible Then
            FEditarAisladores.ActualizarAisladores()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "Editar Cond. en Linea"
    Private Sub BEditAisladoresEnLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEditAisladorEnLinea.Click
        If DGVAisladoresEnLinea.CurrentRow IsNot Nothing Then
            ' The grid row index selects the entry in the working copy, so properties edited here
            ' are applied to the line list only on Aceptar.
            FPropiedadesAislador.ShowDialog(listadoAisladoresCopia(Me.DGVAisladoresEnLinea.CurrentRow.Index))
        End If
    End Sub
#End Region

#Region "Redefinir en Biblioteca"

    Private Sub DGVAisladoresDisponibles_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAisladoresDisponibles.CellDoubleClick
        If Me.DGVAisladoresDisponibles.CurrentRow IsNot Nothing Then
            FPropiedadesAislador.ShowDialog(ObtenerAislador(Me.DGVAisladoresDisponibles.CurrentRow.Cells(0).Value))
        End If
    End Sub

    Private Sub DGVAisladorEnLinea_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAisladoresEnLinea.CellDoubleClick
        If DGVAisladoresEnLinea.CurrentRow IsNot Nothing Then
            ' Same index mapping as the edit button: the entry in the working copy, not the
            ' catalogue row.
            FPropiedadesAislador.ShowDialog(listadoAisladoresCopia(Me.DGVAisladoresEnLinea.CurrentRow.Index))
        End If
    End Sub
#End Region

    Private Sub FSeleccionarAisladores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling is applied only on the first Load of this instance so it is not applied twice.
        If esPrimeraVez = True Then
            esPrimeraVez = False
            MFuncionesGenericas.EscalarFormulario(Me)
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub HabilitarONOBotonEliminarAisladorEnLinea(Optional posAisladorEnLinea As Integer = -1)
        '#############################################################################################################################
        'DESCRIPCION:
        'Comprueba si se tiene que deshabilitar el boton eliminar aislador

        'ENTRADAS:
        'posAisladorEnLinea: Parámetro por defecto que almacena el valor -1, el posAisladorEnLinea es la posicion cuyo selection ha sido modificado, y el valor -1 indica que NO ha sido especificada una posición

        'SALIDAS: 
        'Se deshabilita o rehabilita el button eliminar aislador dependiendo del valor de posicion
        '#############################################################################################################################

        If posAisladorEnLinea = -1 AndAlso Not DGVAisladoresEnLinea.CurrentRow Is Nothing Then
            ' A value of -1 means no position was given, so the current row is used; with no
            ' current row, the button stays disabled.
            posAisladorEnLinea = DGVAisladoresEnLinea.CurrentRow.Index
        End If

        ' The red back colour is the only marker of an insulator used by a conductor, so changing
        ' the highlight colour in CargarListaAisladoresEnDGVLinea also changes which rows can be
        ' removed. Rows added with the add button are never coloured.
        If posAisladorEnLinea = -1 OrElse DGVAisladoresEnLinea.Rows(posAisladorEnLinea).DefaultCellStyle.BackColor = Color.Red Then
            BEliminarAisladorDeLinea.Enabled = False
        Else
            BEliminarAisladorDeLinea.Enabled = True
        End If
    End Sub

    Private Sub DGVAisladoresEnLinea_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAisladoresEnLinea.RowEnter
        Try
            HabilitarONOBotonEliminarAisladorEnLinea(e.RowIndex)
        Catch ex As Exception
            'IGNORE THIS EXCEPTION
        End Try
    End Sub
End Class
