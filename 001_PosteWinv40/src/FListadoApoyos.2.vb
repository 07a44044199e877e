' Shows the list of supports in an editable grid and keeps it consistent when the user edits it.
' Cargar turns each support from General.GetListadoApoyos() into a row of the DataTable that backs
' DGVApoyos. While doing so it converts angles and heights to the units set in the general
' configuration and records the raw heights in alturasApoyosTmp. ActualizarDatosAlCambiarDeFuncion
' reacts to a function change in column 1: it shifts the height in column 4 by the suspension
' length and rebuilds the protection combo in column 2. VerificarDenominacionDuplicada rejects
' repeated names. Cargar must have run before the function-change handler fires, because the
' handler reads alturasApoyosTmp by grid row index.
Option Compare Text

Partial Public Class FListadoApoyos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One raw GetAltura value per support, in listing order, whatever the height setting; the
    ''' function-change handler uses it as the fallback when column 4 is empty.
    ''' </summary>
    Private ReadOnly alturasApoyosTmp As New List(Of Double)
    Private ReadOnly fuenteGraficos As New Font("Times New Roman", 8)
    Private ReadOnly brushFuenteGraficos As New SolidBrush(Color.Black)
    ''' <summary>
    ''' Red, green and blue come from the first three entries of the configuration array.
    ''' </summary>
    Private ReadOnly fondoPerfil As New SolidBrush(Color.FromArgb(MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(0), MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(1), MConfiguracion.COLOR_FONDO_EDITAR_PERFIL(2)))
    ''' <summary>
    ''' Takes the first entry of the function list for the current mode; in the non-NL list, index 0
    ''' is the function the height adjustment treats apart from the rest.
    ''' </summary>
    Private ReadOnly textoSuspension As String = If(General.EsModoNL(), MConfiguracion_NL.FUNCIONES_APOYOS_NL(0), MConfiguracion.FUNCIONES_APOYOS(0))
    ''' <summary>
    ''' Cleared at the end of each Cargar, so it reflects only edits made after the grid was filled.
    ''' </summary>
    Private hayQueCalcularCantones As Boolean = False
    Private seHaRenumerado As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' inicializar un doble buffer al crear el objeto
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Column 2 holds the protection combo; it is hidden in NL mode, and the function-change
        ' handler only touches it outside NL mode.
        DGVApoyos.Columns(2).Visible = Not General.EsModoNL()

        ' evento necesario para pintar el rectangulo de dibujo del apoyo seleccionado
        AddHandler PBImgApoyoPerfil.Paint, AddressOf ActualizarImagenPerfil
    End Sub

    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load of this instance, so the form is never
    ''' scaled twice.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    '************************************************************
    '**              INICIO                                       **
    '************************************************************

    Private Sub FListadoApoyos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        CargarEstructuras()

        DGVApoyos.CausesValidation = True
        seHaRenumerado = False
        hayQueResetearApoyosElegidos = False
        hayAlgunApoyoSeleccionado = False
    End Sub

    Private Sub CargarEstructuras()
        ' Cleared first so that repeated loads do not add the items twice. The item order must
        ' match the list that the handler indexes with SelectedIndex.
        TipoDataGridViewComboBoxColumn.Items.Clear()

        If General.EsModoNL() Then

            For Each tipoApoyo As CTipoFuncionApoyoNL In General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL()
                TipoDataGridViewComboBoxColumn.Items.Add(tipoApoyo.GetDenominacion())
            Next
        Else
            For Each funcAp As String In MConfiguracion.FUNCIONES_APOYOS
                TipoDataGridViewComboBoxColumn.Items.Add(funcAp)
            Next
        End If
        ' Limits the name typed in column 0 to 50 characters.
        DirectCast(DGVApoyos.Columns(0), DataGridViewTextBoxColumn).MaxInputLength = 50
    End Sub

#Disable Warning IDE0060 ' Quitar el parámetro no utilizado
    Private Sub ActualizarDatosAlCambiarDeFuncion(sender As Object, e As EventArgs)
#Enable Warning IDE0060 ' Quitar el parámetro no utilizado
        ' Saved here and restored at the end, so writes into other cells of the row do not move
        ' the user's current cell.
        Dim currentCell As DataGridViewCell = DGVApoyos.CurrentCell
        ' Acts only when the change comes from the function combo of the row being edited in
        ' column 1 and the index really differs from the one last recorded; a change made by code
        ' fails one of these tests.
        If celdaFuncionApoyo IsNot Nothing AndAlso DGVApoyos.CurrentRow.Index = posFilaActual AndAlso DGVApoyos.CurrentCell.ColumnIndex = 1 AndAlso indexFuncionOTipoNL_OLD <> celdaFuncionApoyo.SelectedIndex Then   ' aquí llego si el cambio de valor lo ha hecho el usuairo y no el thread (código)
            If Not IsDBNull(DGVApoyos.CurrentRow.Cells(4).Value) AndAlso Not String.IsNullOrEmpty(DGVApoyos.CurrentRow.Cells(4).Value) Then
                '' DO NOTHING
            Else     ' Si (por codigo) se ha accedido a la funcion de cambio, puede ser que anteriormente la altura util fuera null, oara evitar problemas pongo la de punto de engrape
                ' Falls back to the stored height rounded to 2 decimals, so the arithmetic below
                ' never works on an empty cell.
                DGVApoyos.CurrentRow.Cells(4).Value = Math.Round(alturasApoyosTmp(DGVApoyos.CurrentRow.Index), 2)
            End If
            ' The height shifts only when terrain is kept and heights are measured from the ground
            ' to the lower crossarm.
            If RBConservarTerreno.Checked AndAlso General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior Then

                If General.EsModoNL() Then
                    Dim parametrosCalculoNL = General.GetParametrosDeCalculo()
                    ' Going from function 0 to any other subtracts GetLSuspMaxima(True), and going
                    ' back adds it. For example, 12.00 with a length of 0.80 becomes 11.20, and
                    ' returns to 12.00 on the reverse change. A change between two non-zero
                    ' functions leaves the cell as it is.
                    If parametrosCalculoNL.GetTiposYFuncionesApoyosNL(indexFuncionOTipoNL_OLD).GetFuncion = 0 AndAlso parametrosCalculoNL.GetTiposYFuncionesApoyosNL(celdaFuncionApoyo.SelectedIndex).GetFuncion <> 0 Then
                        DGVApoyos.CurrentRow.Cells(4).Value = DGVApoyos.CurrentRow.Cells(4).Value - General.GetListadoApoyos()(DGVApoyos.CurrentRow.Index).GetLSuspMaxima(True)

                    ElseIf parametrosCalculoNL.GetTiposYFuncionesApoyosNL(indexFuncionOTipoNL_OLD).GetFuncion <> 0 AndAlso parametrosCalculoNL.GetTiposYFuncionesApoyosNL(celdaFuncionApoyo.SelectedIndex).GetFuncion = 0 Then
                        DGVApoyos.CurrentRow.Cells(4).Value = DGVApoyos.CurrentRow.Cells(4).Value + General.GetListadoApoyos()(DGVApoyos.CurrentRow.Index).GetLSuspMaxima(True)   ' Obsérvese que el valor se ha actualizado con esta llamada
                    End If
                Else

                    ' Outside NL mode the combo index itself is the function, with 0 as the
                    ' special case.
                    If indexFuncionOTipoNL_OLD = 0 AndAlso celdaFuncionApoyo.SelectedIndex <> 0 Then
                        DGVApoyos.CurrentRow.Cells(4).Value = DGVApoyos.CurrentRow.Cells(4).Value - General.GetListadoApoyos()(DGVApoyos.CurrentRow.Index).GetLSuspMaxima(True)

                    ElseIf indexFuncionOTipoNL_OLD <> 0 AndAlso celdaFuncionApoyo.SelectedIndex = 0 Then
                        DGVApoyos.CurrentRow.Cells(4).Value = DGVApoyos.CurrentRow.Cells(4).Value + General.GetListadoApoyos()(DGVApoyos.CurrentRow.Index).GetLSuspMaxima(True)
                    End If

                End If

            End If

            If Not General.EsModoNL() Then
                Dim RCCelda As DataGridViewComboBoxCell = DGVApoyos.Rows(DGVApoyos.CurrentRow.Index).Cells(2)   ' celda (recubrimiento)

                If RCCelda IsNot Nothing Then
                    ' The current value is kept because Items.Clear below would otherwise lose it.
                    Dim s As String = RCCelda.Value
                    ' The handler is detached while the combo is rebuilt so that those changes do
                    ' not run it again; it is attached again right after.
                    RemoveHandler celdaFuncionApoyo.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarDeFuncion
                    ' With index 5 (deviation) the support has no protection, so the list is
                    ' emptied and the value is set to "".
                    If celdaFuncionApoyo.SelectedIndex = 5 Then   ' si es un apoyo de desvio (index en el combo)
                        RCCelda.Items.Clear()   ' no tiene recubrimiento
                        RCCelda.Value = ""
                    ElseIf indexFuncionOTipoNL_OLD = 5 Then   ' Si antes era desvio y ahora cambia a otro tipo de apoyo, entonces pongo el primer valor del listado
                        RCCelda.Items.Clear()
                        For Each sE As String In MConfiguracion.SEGURIDAD_APOYOS
                            RCCelda.Items.Add(sE)
                        Next
                        ' When leaving index 5, the full list is restored and the first entry is
                        ' chosen, because the old value was "".
                        RCCelda.Value = RCCelda.Items(0)
                    Else
                        ' For any other change, the saved value is put back.
                        RCCelda.Value = s
                    End If
                    AddHandler celdaFuncionApoyo.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarDeFuncion

                End If
            End If
        End If
        ' Recorded on every call, even when nothing was adjusted, so the next change compares
        ' against the current selection.
        indexFuncionOTipoNL_OLD = celdaFuncionApoyo.SelectedIndex
        DGVApoyos.CurrentCell = currentCell
    End Sub

    Private Sub CentrarNavegador()
        If Navegador.Parent IsNot Nothing Then   ' centro el navegador
            ' Integer division centres the navigator horizontally; a parent of 800 and a navigator
            ' of 200 give Left = 300.
            Navegador.Left = (Navegador.Parent.ClientSize.Width - Navegador.Width) \ 2
        End If
    End Sub

    Private Sub Cargar()
        Dim dataRowApoyo As DataRow = Nothing
        Dim apoyoI As CApoyo = Nothing

        ' Suspension lengths are recomputed before the grid is filled, because the function-change
        ' handler reads them through GetLSuspMaxima.
        General.CalcularLSuspMaxima()

        CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn.Visible = General.EsModoNL()

        ' Cleared so that indices stay in step with the rows added below.
        alturasApoyosTmp.Clear()

        For p As Integer = 0 To General.GetListadoApoyos().Count - 1   ' añade los datos a las tablas
            apoyoI = General.GetListadoApoyos()(p)
            dataRowApoyo = DSApoyos.Tables(0).NewRow()
            dataRowApoyo(0) = apoyoI.GetDenominacion()

            ' función de apoyo
            If General.EsModoNL() Then

                dataRowApoyo(1) = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(apoyoI.GetIndexTipoYFuncionApoyoNL()).GetDenominacion()

            Else
                dataRowApoyo(1) = apoyoI.GetTextFuncion()
            End If

            dataRowApoyo(2) = ""
            ' The first and last supports show 0 so that the unit conversions below always receive
            ' a number.
            Dim AnguloApoyo = If(apoyoI.EsPrimerOUltimoApoyo, 0, apoyoI.GetAnguloSexDesvio) ' los extremos al no tener angulo quiero verlos como el 0 (así no me da error al convertirlo, en caso de centesimal daba error poruq no me deja convertir esto "")
            ' Stored angles are sexagesimal deviations. They are converted to centesimal first,
            ' then to the included angle, and the second step is told which unit the value is now
            ' in.
            If Not General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
                AnguloApoyo = MFuncionesGenericas.SexagACent(AnguloApoyo)
            End If

            If Not General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio Then
                AnguloApoyo = MFuncionesGenericas.DesvioAComprendido(General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal, AnguloApoyo)
            End If

            dataRowApoyo(3) = Math.Round(AnguloApoyo, 2)

            ' Column 4 shows either the useful height or the total height, while alturasApoyosTmp
            ' always stores the total height.
            If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior Then
                dataRowApoyo(4) = Math.Round(apoyoI.GetAlturaUtil, 2)
            Else
                dataRowApoyo(4) = Math.Round(apoyoI.GetAltura, 2)
            End If
            alturasApoyosTmp.Add(apoyoI.GetAltura)

            ' Column 7 is half the sum of the left and right spans. For example, 120 and 80 give
            ' 100, and a lone left span of 120 gives 60. If there are no spans the cell is left
            ' empty.
            Dim VanoTotal As Double   ' inicializo una variable para el calculo, no es mas eficiente pq solo se guarda las variables y no existe binding   
            If apoyoI.GetCatenariaIZQ(-2) IsNot Nothing Then
                dataRowApoyo(5) = Math.Round(apoyoI.GetCatenariaIZQ(-2).GetVano, 2)
                VanoTotal = apoyoI.GetCatenariaIZQ(-2).GetVano
            Else
                dataRowApoyo(5) = ""
                VanoTotal = 0
            End If

            If apoyoI.GetCatenariaDER(-2) IsNot Nothing Then
                dataRowApoyo(6) = Math.Round(apoyoI.GetCatenariaDER(-2).GetVano, 2)
                VanoTotal += apoyoI.GetCatenariaDER(-2).GetVano
            Else
                dataRowApoyo(6) = ""
            End If

            If VanoTotal <> 0 Then
                dataRowApoyo(7) = Math.Round(VanoTotal / 2, 2)
            Else
                dataRowApoyo(7) = ""
            End If

            ' N is rounded to 4 decimals; A to J are rounded up to 2 decimals.
            dataRowApoyo(8) = Math.Round(apoyoI.GetN(), 4)
            dataRowApoyo(9) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetA(), 2)
            dataRowApoyo(10) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetB(), 2)
            dataRowApoyo(11) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetC(), 2)
            dataRowApoyo(12) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetG(), 2)
            dataRowApoyo(13) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetH(), 2)
            dataRowApoyo(14) = MFuncionesGenericas.RedondeoHaciaArribaYConDecimales(apoyoI.GetJ(), 2)
            dataRowApoyo(15) = apoyoI.GetCumplirAnguloProteccion

            DSApoyos.Tables(0).Rows.InsertAt(dataRowApoyo, p)
            ' The combo items are set on each cell separately, because each support has its own
            ' list.
            Dim cellR As DataGridViewComboBoxCell = DGVApoyos.Rows(DGVApoyos.Rows.Count - 1).Cells(2)  ' indice en la tabla 
            cellR.Items.Clear()
            ' Only new supports get the protection list and their protection text; existing ones
            ' keep an empty list and "".
            If Not apoyoI.EsExistente() Then   ' solo se carga si es un apoyo nuevo, no seleccionado de las BBDD
                For Each sE As String In MConfiguracion.SEGURIDAD_APOYOS
                    cellR.Items.Add(sE)
                Next
                dataRowApoyo(2) = apoyoI.GetTextSeguridad()
            End If
            ' Enables or disables the cells of row p according to its support.
            ComprobarHabilitarDeshabilitarCeldasTupla(p)
            ' Accumulated with Or, so a single selected support is enough to enable the reset
            ' button.
            hayAlgunApoyoSeleccionado = hayAlgunApoyoSeleccionado Or apoyoI.GetHayApoyoSeleccionado()
        Next

        BResetearApoyosSeleccionados.Enabled = hayAlgunApoyoSeleccionado

        If General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal Then
            RBAnguloMagnitud.Text = "Sexagesimal"
            RBAnguloMagnitud.ImageIndex = RBAnguloMagnitud.ImageList.Images.IndexOfKey("angulo90.bmp")
            ' The header is built in two parts: the unit here, and the angle type appended below.
            AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo(Sexag. , "
        Else
            RBAnguloMagnitud.Text = "Centesimal"
            RBAnguloMagnitud.ImageIndex = RBAnguloMagnitud.ImageList.Images.IndexOfKey("angulo100.bmp")
            AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo (Cent. , "
        End If

        If General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio Then
            RBAnguloTipo.Text = "Desvio"
            RBAnguloTipo.ImageIndex = RBAnguloTipo.ImageList.Images.IndexOfKey("desvio.bmp")
            AnguloDataGridViewTextBoxColumn.HeaderText &= " Desvio)"
        Else
            RBAnguloTipo.Text = "Comprendido"
            RBAnguloTipo.ImageIndex = RBAnguloTipo.ImageList.Images.IndexOfKey("comprendido.bmp")
            AnguloDataGridViewTextBoxColumn.HeaderText &= " Comprendido)"
        End If

        If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior Then
            RBAlturasSueloPuntoEngrape.Text = "Suelo - cruceta inferior"
            RBAlturasSueloPuntoEngrape.ImageIndex = RBAlturasSueloPuntoEngrape.ImageList.Images.IndexOfKey("suelo cruceta inferior.bmp")
        Else
            RBAlturasSueloPuntoEngrape.Text = "Suelo - punto engrape"
            RBAlturasSueloPuntoEngrape.ImageIndex = RBAlturasSueloPuntoEngrape.ImageList.Images.IndexOfKey("suelo punto engrape.bmp")
        End If
        ' The snapshot taken after filling is used later to tell whether the user changed
        ' anything.
        dataTableClonada = DSApoyos.Tables(0).Copy()    ' Hago una copia de la dtable para luego compararla y ver si hay cambios
        hayQueCalcularCantones = False
    End Sub


    ''' <summary>
    ''' Returns True at the first duplicate name, after showing a message, and returns False for an
    ''' empty table. Names are compared after Trim and UCase, so " p1" and "P1" count as the same
    ''' name.
    ''' </summary>
    Private Function VerificarDenominacionDuplicada() As Boolean
        Dim dataRows As EnumerableRowCollection = DSApoyos.Tables(0).AsEnumerable().Select(Function(f) CStr(f.Item(0)))   ' list contiene las denominaciones de todas los apoyos
        Dim denominacionesUnicas As New HashSet(Of String)   ' parecido pero más rápido que un listado

        For Each denominacion As String In dataRows

            denominacion = Trim(UCase(denominacion))   ' se hace así porque no se puede modificar la variable iterador
            ' HashSet.Add returns False when the name is already in the set, which marks the
            ' duplicate.
            If Not denominacionesUnicas.Add(denominacion) Then
                denominacionesUnicas.Clear()
                MsgBox("El campo 'denominación' ha de ser único. Valor '" & denominacion & "' duplicado.", MsgBoxStyle.Critical, "Denominación duplicada")
                Return True
            End If
        Next
        denominacionesUnicas.Clear()
        Return False
    End Function

End Class
