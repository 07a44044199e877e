Option Compare Text

Partial Public Class FEditarConductores

   ''' <summary>
   ''' While this is True, row validation and the data-error messages are skipped. It is set when
   ''' the navigator's delete button is clicked and cleared when the row has been removed.
   ''' </summary>
   Private eliminandoConductor As Boolean = False
   ''' <summary>
   ''' This follows Activated and Deactivate. While another window has focus, including the message
   ''' boxes this form shows, VerificarCampos does nothing.
   ''' </summary>
   Private formularioActivo As Boolean = True
   ''' <summary>
   ''' This keeps the form from being scaled more than once if Load runs again.
   ''' </summary>
   Private esPrimeraVez As Boolean = True
   ''' <summary>
   ''' This snapshot of the table holds the values exactly as read from the database, in daN, before
   ''' any percent conversion or rounding. The save step uses it to tell edited cells from untouched
   ''' ones.
   ''' </summary>
   Private DTConductoresOriginal As Data.DataTable

   Public Sub New()
      ' Llamada necesaria para el diseñador.
      InitializeComponent()

      ' Add cualquier inicialización después de la llamada a InitializeComponent().
      ' Se utiliza para evitar el parpadeo de los controles.
      Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
      ' This sets UserPaint along with the double-buffering styles set just above.
      Me.SetStyle(ControlStyles.UserPaint, True)

      ' Cargar las estructuras.
      CargarEstructuras()
   End Sub

#Region "Incializar formulario de Conductores."
   ''' <summary>
   ''' Cargar las estructura de la tabla, controlando el número máximo de caracteres de cada columna.
   ''' </summary>
   Private Sub CargarEstructuras()

      ' Definir el tamaño máximo para el nombre y nombreUNE del conductor 
      CType(DGVTablaConductores.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50
      ' Columns 1 and 2 are Nombre and Nombre UNE, addressed by position in the designer's column
      ' order.
      CType(DGVTablaConductores.Columns(2), DataGridViewTextBoxColumn).MaxInputLength = 50

      ' Definir los tipos posibles de conductores
      For Each tipoConductor As String In MConfiguracion.TIPO_CONDUCTOR
         ' Only these values are offered. A stored Tipo outside this list makes the combo column
         ' raise DataError.
         TipoColumn.Items.Add(tipoConductor)
      Next
   End Sub

#End Region

#Region "Define información básica de los Conductores"

   ''' <name>CargarFormularioConductores</name>
   ''' <summary>
   ''' Cargar la informacíon de los conductores y sus condicionantes..
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub CargarFormularioConductores(sender As Object, e As EventArgs) Handles Me.Load

      ' Actualizar la información de conductores
      ActualizarConductores()

      ' Definir la validación entre celdas
      AddHandler DGVTablaConductores.RowValidating, AddressOf VerificarCampos

      'Se cargaron todos los controles
      If esPrimeraVez Then
         MFuncionesGenericas.EscalarFormulario(Me)
         esPrimeraVez = False
      End If

      ' activamos la posibilidad de validar las celdas
      DGVTablaConductores.CausesValidation = True

      ' Hacer una aparición suave del formulario
      MFuncionesGenericas.FormFade(Me, "in")
   End Sub

   ''' <name>ActualizarConductores</name>
   ''' <summary>
   ''' Refresca las cabeceras y los datos.
   ''' </summary>
   Friend Sub ActualizarConductores()

      ' Refrescar las cabeceras
      ActualizarNombreColumnas()

      ' Refrescar los datos a mostrar
      RefrescarDatosConductores()

      ' Deshabilitar los conductores en Linea
      DeshabilitarConductoresEnLinea()
   End Sub

   ''' <name>ActualizarNombreColumnas</name>
   ''' <summary>
   ''' Actualiza el texto de las columnas donde irán los condicionantes.
   ''' </summary>
   Private Sub ActualizarNombreColumnas()
      ' ZONA A
      ActualizarNombreColumnas(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA,
                               MConfiguracion.ZONAS_COTA(0),
                               11, 2)
      ' ZONA B
      ActualizarNombreColumnas(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB,
                               MConfiguracion.ZONAS_COTA(1),
                               13, 4)

      ' ZONA C
      ActualizarNombreColumnas(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC,
                               MConfiguracion.ZONAS_COTA(2),
                               17, 4)
   End Sub

   ''' <summary>
   ''' Actualiza el texto de las columnas donde irán los condicionantes.
   ''' </summary>
   ''' <param name="limTenseSegunZona">El array de condicionantes.</param>
   ''' <param name="zona">La zona de las condiciones limitante de tense</param>
   ''' <param name="columnaInicial">Índice de la columna inicial.</param>
   ''' <param name="numLim">Cuantas hay.</param>
   Private Sub ActualizarNombreColumnas(ByRef limTenseSegunZona() As MClases_Genericas.CCondicionLimTense,
                                        ByVal zona As String, ByVal columnaInicial As Integer,
                                        ByVal numLim As Integer)
      ' The column is columnaInicial + cond, and its header number is cond + 1. For example, zone
      ' C with cond 3 is column 20, headed "Zona C Cond. 4". Zone A uses columns 11–12, B uses
      ' 13–16 and C uses 17–20, matching the designer's column order.
      For cond As Integer = 0 To numLim - 1

         ' Definir el tipo
         If limTenseSegunZona(cond) IsNot Nothing Then
            If limTenseSegunZona(cond).GetTenseEnPorcentaje Then
               DGVTablaConductores.Columns(columnaInicial + cond).HeaderText = String.Format("Zona {0} Cond. {1} ({2})", zona, cond + 1, "%")
            Else
               DGVTablaConductores.Columns(columnaInicial + cond).HeaderText = String.Format("Zona {0} Cond. {1} ({2})", zona, cond + 1, "DaN")
            End If
         Else
            ' A condition that is not defined gets the same daN header as one that is stored in
            ' daN.
            DGVTablaConductores.Columns(columnaInicial + cond).HeaderText = String.Format("Zona {0} Cond. {1} ({2})", zona, cond + 1, "DaN")
         End If
      Next
   End Sub

   ''' <name>ClonarADataTable</name>
   ''' <summary>
   ''' Clona la tabla original a una tabla temporal.
   ''' </summary>
   ''' <remarks>
   ''' ADVERTENCIA !!: es necesario refrescar la tabla de conductores
   ''' actualizando los datos desde el SG al DataSet antes de llamar a
   ''' este método.
   ''' </remarks>
   Public Sub ClonarADataTable()
      ' Clone copies only the schema. ImportRow then copies each row's values together with its
      ' row state. This must run after the fill and before CargarValoresSegunUsuario and
      ' RedondearDecimales, or the snapshot would hold converted or rounded values.
      Me.DTConductoresOriginal = Me.DSConductores.Conductores.Clone
      For i As Integer = 0 To Me.DSConductores.Conductores.Rows.Count() - 1
         Me.DTConductoresOriginal.ImportRow(Me.DSConductores.Conductores.Rows.Item(i))
      Next i
   End Sub

   ''' <name>RefrescarDatosConductores</name>
   ''' <summary>
   ''' Refresca el DataGridView, y coloca bien los valores de las condiciones limitante de tense.
   ''' </summary>
   Private Sub RefrescarDatosConductores()

      ' (De esta forma, se logra no solo actualizar los datos desde el SGBD, sino
      ' también refrescar las cabeceras de DataGridView)
      Me.ConductoresTableAdapter.ObtenerTodasLasTuplasConductores(Me.DSConductores.Conductores)

      ' El DataTable Conductores sera la copia del que provenga del SGBD
      ' poniéndose así el marco para detectar los cambios a guardar en el SGBD.
      ClonarADataTable()

      ' Zona A
      CargarValoresSegunUsuario(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA,
                                2, 11)

      ' Zona B
      CargarValoresSegunUsuario(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB,
                                4, 13)

      ' Zona C
      CargarValoresSegunUsuario(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC,
                                4, 17)

      ' Redondear los decimales a mostrar
      RedondearDecimales()

   End Sub

   ''' <summary>
   ''' Carga los valores deseados el DataTable, con el modo que desee
   ''' el usuario: porcentaje o daN.
   ''' </summary>
   ''' <param name="limTenseSegunZona">El array de condiciones limitante de tense.</param>
   Private Sub CargarValoresSegunUsuario(ByRef limTenseSegunZona() As MClases_Genericas.CCondicionLimTense,
                                         ByVal maxCond As Integer,
                                         ByVal columnaInicial As Integer)

      ' The conversion overwrites the bound table in place. GuardarConductoresEnVAEnSGBD has to
      ' convert these columns back before Update, or percentages would be stored as daN.
      Dim conductores As Data.DataRowCollection = Me.DSConductores.Conductores.Rows

      ' Definir los valores a mostrar
      For cond As Integer = 0 To maxCond - 1
         If (limTenseSegunZona(cond) IsNot Nothing) Then
            If (limTenseSegunZona(cond).GetTenseEnPorcentaje) Then

               ' Pasar a porcentaje
               For fila As Integer = 0 To conductores.Count() - 1
                  ' The value is rounded to 2 decimals, for example 33.3333 becomes 33.33. The
                  ' save step repeats exactly this rounding to detect edits, so both places must
                  ' stay in step.
                  conductores(fila).Item(cond + columnaInicial) =
                     Math.Round(MFuncionesGenericas.DaNaPorcentaje(conductores(fila).Item(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(8)), conductores(fila).Item(cond + columnaInicial)), 2)
               Next
            End If
         End If
      Next
   End Sub

   ''' <name>RedondearDecimales()</name>
   ''' <summary>
   ''' Establecer los decimales, de tal forma que no aparezcan ningún número
   ''' con mas de dos decimales. Es decir, se redondean los números.
   ''' </summary>
   Public Sub RedondearDecimales()

      Dim conductores As Data.DataRowCollection = Me.DSConductores.Conductores.Rows

      ' Columns 11 to 20 are the ten zone-limit columns. Any change to the column layout must also
      ' be made here and in the three zone calls.
      For maxCond As Integer = 11 To 20
         For fila As Integer = 0 To conductores.Count - 1

            conductores(fila).Item(maxCond) = Math.Round(conductores(fila).Item(maxCond), 2)
         Next
      Next

   End Sub

#End Region

#Region "Añadir un nuevo conductor"

   ''' <name>GuardarConductoresEnVAEnSGBD</name>
   ''' <summary>
   ''' Guarda los valores de ala tabla de conductores en el DataSet, estableciendo como final
   ''' la comparación entre la tabla original y la modificada.
   ''' </summary>
   ''' <remarks>
   ''' Si el usuario ha modificado algún valor del DataGridView, se guarda finalmente en el
   ''' SGBD, manteniendo el mismo modo que como estaba en BBDD.
   ''' </remarks>
   Public Sub GuardarConductoresEnVAEnSGBD()

      ' Guardar los condicionantes
      GuardarConductoresEnVAEnSGBD(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA,
                                   2, 11)

      GuardarConductoresEnVAEnSGBD(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB,
                                   4, 13)

      GuardarConductoresEnVAEnSGBD(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC,
                                   4, 17)

      ' Eliminar todos los registros, que se hayan seleccionado ser Eliminado en el SGBD.
      Me.ConductoresTableAdapter.Update(Me.DSConductores.Conductores.Select(Nothing, Nothing, Data.DataViewRowState.Deleted))

      ' Actualizar todos los registros del SGBD que se hayan modificado u añadido.
      Me.ConductoresTableAdapter.Update(Me.DSConductores.Conductores.Select(Nothing, Nothing, Data.DataViewRowState.ModifiedCurrent))

      ' Each Update call sends only rows in the given state: deleted first, then modified, then
      ' added.
      Me.ConductoresTableAdapter.Update(Me.DSConductores.Conductores.Select(Nothing, Nothing, Data.DataViewRowState.Added))

   End Sub

   ''' <summary>
   ''' Guardar los conductores de un Conductor dado en el VA, las Fila según el tipo
   ''' de dato que quiera guardarse.
   ''' </summary>
   ''' <param name="limTenseSegunZona">El array de condiciones limitante de tense.</param>
   ''' <param name="maxCond">Número de columnas de condicioantes.</param>
   ''' <param name="columnaInicial">Columna desde la que será la primera.</param>
   Public Sub GuardarConductoresEnVAEnSGBD(ByRef limTenseSegunZona() As MClases_Genericas.CCondicionLimTense, ByVal maxCond As Integer, ByVal columnaInicial As Integer)

      ' Grid rows and snapshot rows are paired by position, up to the snapshot's count; the rows after it are added
      ' ones. Deleted rows stay in Rows until their changes are accepted, so the positions stay aligned.
      Dim conductoresVA As Data.DataRowCollection = Me.DSConductores.Conductores.Rows
      Dim conductoresSGDB As Data.DataRowCollection = Me.DTConductoresOriginal.Rows

      ' guardar las condiciones limitante de tense, desde el SGBD al VA.
      For cond As Integer = 0 To maxCond - 1
         If (limTenseSegunZona(cond) IsNot Nothing) AndAlso (limTenseSegunZona(cond).GetTenseEnPorcentaje) Then
            ' Actualización de los conductores (the added rows, past the snapshot, too).
            For fila As Integer = 0 To conductoresVA.Count - 1
               ' Reading a deleted row's current value throws DeletedRowInaccessibleException, so
               ' deleted rows are skipped here. The daN branch below catches the same exception
               ' instead.
               If (conductoresVA.Item(fila).RowState <> DataRowState.Deleted) Then
                  ' Verificar: si la Tense en porcentaje ha sido modificada en VA, se pasa a DaN;
                  ' si no ha sido modificada, se recupera el valor del SGBD. An added row has no earlier value.
                  If fila >= conductoresSGDB.Count OrElse (Math.Round(MFuncionesGenericas.DaNaPorcentaje(conductoresSGDB.Item(fila).Item(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(8)), conductoresSGDB.Item(fila).Item(cond + columnaInicial)), 2) <> conductoresVA.Item(fila).Item(cond + columnaInicial)) Then
                     ' Guardar DaN en el SGBD.
                     conductoresVA.Item(fila).Item(cond + columnaInicial) = MFuncionesGenericas.PorcentajeaDan(conductoresVA.Item(fila).Item(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(8)), conductoresVA.Item(fila).Item(cond + columnaInicial))
                  Else
                     ' Actualizar: si no ha sido modificada.
                     conductoresVA.Item(fila).Item(cond + columnaInicial) = conductoresSGDB.Item(fila).Item(cond + columnaInicial)
                  End If
               End If
            Next
         Else
            ' Actualización de los conductores.
            For fila As Integer = 0 To conductoresSGDB.Count - 1
               Try
                  ' daN columns are handled the same way, with rounding only. If the snapshot
                  ' holds 1234.567, the grid shows 1234.57. A cell still at 1234.57 is put back to
                  ' 1234.567, while a typed 1300 is kept.
                  If Math.Round(conductoresSGDB.Item(fila).Item(cond + columnaInicial), 2) = conductoresVA.Item(fila).Item(cond + columnaInicial) Then
                     ' Actualizar: si no ha sido modificada.
                     conductoresVA.Item(fila).Item(cond + columnaInicial) = conductoresSGDB.Item(fila).Item(cond + columnaInicial)
                  End If

               Catch err As Data.DeletedRowInaccessibleException
               End Try
            Next
         End If
      Next
   End Sub

#End Region

#Region "Métodos area Principal - VA DataGridView"

   ''' <name>RedimensionarFormulario</name>
   ''' <summary>
   ''' Redimensiona el formulario, coloca el navegador del listado exactamente en el centro.
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub RedimensionarFormulario(sender As Object, e As EventArgs) Handles Me.Resize
      If Navegador.Parent IsNot Nothing Then
         ' Integer division centres the navigator. With a client width of 1270 and a navigator of
         ' 274, Left becomes 498.
         Navegador.Left = (Navegador.Parent.ClientSize.Width - Navegador.Width) \ 2
      End If
   End Sub

#End Region

#Region "Métodos del panel Principal - Control de eventos del panel de listado"

   ''' <name>VerificarCampos</name>
   ''' <summary>
   ''' Verificaciones del ConductoresDataGridView, para comprobar si los datos son los correctos
   ''' </summary>
   ''' <param name="e">DataGridViewCellCancelEventArgs, variable que carga el manejador de eventos para 
   ''' comprobar si la propiedad "Cancelar" ha cambiado.</param>
   ''' <remarks>
   '''  Tras pulsar ESC, la celda en la que se encuentre activa se queda en edición, entonces saldra en un MSGBox
   '''  un error de "BOTON CANCELAR". SOLUCION, añadir en la condición el método Button.Focus
   ''' </remarks>
   Private Sub VerificarCampos(sender As Object, e As DataGridViewCellCancelEventArgs)

      ' verificar si los datos son correctos siempre que:
      '	 - el formulario de edición de conductores - no fomulario de Admin de conductores -  este activo
      '  - no se este eliminando un conductor, ya que la eliminación se controla con posterioridad, en VAEliminado
      '  - Si se ha elegido como opción cancelar, no quieres los datos
      If formularioActivo AndAlso Not eliminandoConductor AndAlso Not BCancelar.Focused Then

         ' verificar si todos los campos que se han rellenado, son correctos.
         If VerificarCamposNoNulos() Then

            ' verificar si existe ya ese nombre en el conductores
            If ExisteDuplicadoEnNombres() Then e.Cancel = True

         Else

            ' La fila que no ha sido validada debe mantener el foco.
            e.Cancel = True
         End If
      End If

   End Sub

   ''' <name>ExisteDuplicadoEnNombres</name>
   ''' <summary>
   ''' Verifcaciones del ConductoresDataGridView
   ''' </summary>
   ''' <returns>Boolean: Si hubiera duplicado en Nombre, 
   ''' esta función devuelve un TRUE sino FALSE</returns>
   ''' <remarks></remarks>
   Private Function ExisteDuplicadoEnNombres()

      ' declaración de variables
      Dim existeDuplicado As Boolean = False

      ' Names are compared trimmed and uppercased, so "Cable" and " CABLE " count as the same. The
      ' file's Option Compare Text also makes the = comparison ignore case.
      Dim nombreStr As String = Me.DGVTablaConductores.CurrentRow.Cells.Item(1).Value.ToString()
      Dim nombreStrUNE As String = If(String.IsNullOrEmpty(Me.DGVTablaConductores.CurrentRow.Cells.Item(2).Value.ToString()), "", Me.DGVTablaConductores.CurrentRow.Cells.Item(2).Value.ToString())

      ' Verificar que no existe un código similar
      Dim c As Integer = 0
      ' The current row is skipped, and the search stops at the first clash, so only one message
      ' appears.
      While Not existeDuplicado And c < Me.DGVTablaConductores.Rows.Count
         If c <> Me.DGVTablaConductores.CurrentRow.Index Then
            If Trim(UCase(nombreStr)) = Trim(UCase(Me.DGVTablaConductores.Rows(c).Cells(1).Value.ToString())) Then
               MsgBox("Ya existe un conductor con esa misma denominación.", MsgBoxStyle.Critical, "Error en duplicado")
               ' The name cell is selected so the user sees which field clashes. Setting e.Cancel
               ' in VerificarCampos keeps the focus in this row.
               Me.DGVTablaConductores.Rows(Me.DGVTablaConductores.CurrentRow.Index).Cells(1).Selected = True
               existeDuplicado = True
            End If
         End If
         c += 1
      End While

      ' devolver el resultado
      Return existeDuplicado

   End Function

   ''' <name>VerificarCamposNoNulos</name>
   ''' <summary>
   ''' Comprueba si los campos que se han introducido están bien o no.
   ''' </summary>
   ''' <returns>True, si todos los campos han sido rellenados correctamente</returns>
   ''' <remarks></remarks>
   Private Function VerificarCamposNoNulos() As Boolean

      ' Inicializar variables
      Dim todoOK As Boolean = True
      Dim DGVCelda As DataGridViewCell = Nothing

      ' Poner validación sólo a las columnas necesarias: aquellas que no son uy poco frecuente que se pueda dejar a blanco
      For j As Integer = 0 To Me.DGVTablaConductores.ColumnCount - 1
         ' Column 2, Nombre UNE, is the only field allowed to stay empty. Both Nothing and DBNull
         ' count as empty, since Convert.ToString turns them into "".
         If j <> 2 Then
            ' Recoge el valor del campo de la celda activa
            DGVCelda = Me.DGVTablaConductores.CurrentRow.Cells(j)
            ' Compruebamos si el valor es nulo
            If String.IsNullOrEmpty(Convert.ToString(DGVCelda.Value)) Then
               MsgBox(String.Format("El campo '{0}' ha de contener algún valor.",
                                    Me.DGVTablaConductores.Columns(DGVCelda.ColumnIndex).HeaderText),
                      MsgBoxStyle.Critical, "Dato incompleto")
               Me.DGVTablaConductores.Rows(Me.DGVTablaConductores.CurrentRow.Index).Cells(j).Selected = True
               todoOK = False
               ' The check stops at the first empty field, so there is one message per validation.
               Exit For
            End If
         End If
      Next

      Return todoOK
   End Function

#End Region

#Region "Métodos para añadir un nuevo conductor"

   ''' <name>EliminarConductor</name>
   ''' <summary>
   ''' Indica que se ha elegido "Eliminar"
   ''' </summary>
   ''' <param/>
   ''' <remarks></remarks>
   Private Sub EliminarConductor(sender As Object, e As EventArgs) Handles bEliminarConductor.Click

      ' The navigator's DeleteItem removes the row from the BindingSource. The deletion reaches
      ' the database only when Aceptar calls Update.
      eliminandoConductor = True
      ' Mono's grid moves to the next row before the removal and keeps that place after it, editing another row than
      ' it shows (or the removed one, with a data error): the grid is left with no current cell.
      If Type.GetType("Mono.Runtime") IsNot Nothing Then DGVTablaConductores.CurrentCell = Nothing
   End Sub

   ''' <summary>
   ''' The row has gone, so row validation and the data-error messages apply again.
   ''' </summary>
   Private Sub ConductorEliminado(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DGVTablaConductores.RowsRemoved
      eliminandoConductor = False
   End Sub

   ''' <name>BAceptar_Click</name>
   ''' <summary>
   ''' Guardar los cambios realizado en el formulario de edición de  conductores en la BBDD del VA.
   ''' Tras esto se cierra el formulario.
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub BAceptar_Click(sender As System.Object, e As EventArgs) Handles BAceptar.Click

      ' This must run before Close. The WM_CLOSE handling in WndProc calls RejectChanges, which
      ' would drop anything not yet written. Rows that Update has already written are accepted, so
      ' they are not rolled back.
      If Not MFuncionesGenericas.FilasValidas(DGVTablaConductores, 1, AddressOf VerificarCampos) Then Exit Sub
      GuardarConductoresEnVAEnSGBD()

      Me.Close()
   End Sub

   ''' <name>ControlErrores</name>
   ''' <summary>
   ''' Control del proceso de error y de los mensajes a mostrar al usuario.
   ''' </summary>
   Private Sub ControlErrores(sender As Object, e As DataGridViewDataErrorEventArgs) _
      Handles DGVTablaConductores.DataError
      ' While Cancelar has focus or a deletion is under way, no message is shown and the form is
      ' closed instead. That close passes through WndProc, which discards pending changes.
      If Not (BCancelar.Focused) And Not (eliminandoConductor) Then
         ' Comprobar si existe algún error con la tabla de impulsos
         If e.Context = (DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.Commit) _
            Or e.Context = (DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.LeaveControl Or DataGridViewDataErrorContexts.Commit) Then
            ' The column's header text is used, so zone columns are named with the unit set at
            ' load.
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", Me.DGVTablaConductores.Columns(e.ColumnIndex).HeaderText),
                   MsgBoxStyle.Critical, "Dato erróneo")
         Else
            MsgBox(String.Format("Se ha producido un error de comunicación con la base de datos de '{0}'." & vbCrLf & vbCrLf &
                                 "SUGERENCIAS: " & vbCrLf & vbTab & vbTab & "* Verifica que la base de datos exista. " & vbCrLf &
                                 vbTab & vbTab & "* Permisos de escritura." & vbCrLf & vbTab & vbTab & "* Modo uso compartido." & vbCrLf &
                                 vbTab & vbTab & "* ...",
                                 "Conductores"), MsgBoxStyle.Critical, "Error en BB.DD.")
         End If
      Else ' Exista o no algún error de los anteriores

         ' Ahora (porque hay un conflicto con la versión de SO instalada), no permite modificar los datos
         ' devuelve error: No se puede obtener acceso a la propiedad "Before Shown", no haya un control de datos ligados al bindingSource
         e.Cancel = False
         Me.Close()
      End If
   End Sub

   ''' <summary>
   ''' This is attached to the editing control only through EditingControlShowing. Columns after
   ''' index 3, Tipo, are numeric.
   ''' </summary>
   Private Sub ValidarCaracterEnDGV(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
      'Coloca la coma como separar de decimales
      If DGVTablaConductores.CurrentCell.ColumnIndex > 3 Then
         If e.KeyChar <> Chr(Keys.Back) Then
            If e.KeyChar = ("."c) Then
               ' Typing '.' is turned into ',', so parsing expects a comma as the decimal
               ' separator.
               e.KeyChar = (","c)
            Else
               ' Only digits, the comma and Backspace get through. A minus sign cannot be typed.
               If e.KeyChar <> ","c AndAlso Not Char.IsNumber(e.KeyChar) Then
                  e.Handled = True
               End If
            End If
         End If
      End If
   End Sub

   Private Sub EditandoControlDelConductor(sender As System.Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVTablaConductores.EditingControlShowing
      ' The grid reuses its editing controls. Removing the handler before adding it keeps it from
      ' being attached twice.
      RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
      AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
   End Sub

#End Region

   ''' <name>FEditConductores_FormClosing</name>
   ''' <summary>
   ''' Ocultar el formulario suavemente al Cerrarlo
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub FEditConductores_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

      ' Ocultar suavemente
      MFuncionesGenericas.FormFade(Me, "out")

   End Sub

   ''' <name>BCancelar_Click</name>
   ''' <summary>
   ''' Ssalir del formulario sin haber ejecutado ninguna operación.
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub BCancelar_Click(sender As System.Object, e As EventArgs) Handles BCancelar.Click

      ' Cerrar el formulario sin hacer nada más
      Me.Close()

   End Sub

   '
   'Marca cuándo el formulario ha perdido el foco por que este no está activado.
   '
   Private Sub FEditarConductores_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
      formularioActivo = True
   End Sub

   Private Sub FEditarConductores_Deactivate(sender As System.Object, e As System.EventArgs) Handles MyBase.Deactivate
      formularioActivo = False
   End Sub

   ''' <summary>
   ''' Evento para la edición de las celdas del DataGridView de conductores.
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub DGVTablaConductores_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTablaConductores.CellClick
      If Me.DGVTablaConductores.CurrentRow IsNot Nothing Then
         ' BeginEdit(True) selects the cell's whole content, so typing replaces it.
         Me.DGVTablaConductores.BeginEdit(True)
      End If
   End Sub

   ''' <summary>
   ''' Every close path (Aceptar, Cancelar, the window's close box and the close in ControlErrores)
   ''' goes through here: Form.Close sends WM_CLOSE. Any table change not yet sent by Update is
   ''' thrown away, and the RowValidating handler is detached, so leaving the current row during the
   ''' close shows no blank or duplicate messages.
   ''' </summary>
   Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

      ' Recibir el mensaje de cierre del formulario (WM_CLOSE):
      '		se cancela todo lo que este en edición y se limpia la validación,
      '		para que al Cerrar el formulario no realice ninguna comprobación.

      Select Case m.Msg

         Case &H10

            Me.DSConductores.RejectChanges()
            Me.DGVTablaConductores.CancelEdit()

            ' Validar deshabilitar la validación de celda por error
            RemoveHandler Me.DGVTablaConductores.RowValidating, AddressOf VerificarCampos

      End Select
      MyBase.WndProc(m)

   End Sub

   ''' <summary>
   ''' Deshabilita los conductores que están en Linea.
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub DeshabilitarConductoresEnLinea()

      ' Variable de control para el proceso, que busca la celda con ese mismo nombre, para ver que coincide con los
      ' conductores del listado de conductores en línea.
      ' Inicializar variables.
      Dim seHaEncontrado As Boolean = False
      Dim contador As Integer = 0

      ' Establecer el programa, que los conductores en linea no se puedan modificar.
      Me.DGVTablaConductores.Focus()

      For Each conductor As MClases_Genericas.CConductorEnLinea In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
         seHaEncontrado = False
         contador = 0
         ' Buscar la fila, que coincide con el mismo nombre - Condición de salida que lo encuentre o que acabe de recorrer  todas las filas
         While Not seHaEncontrado And contador < Me.DGVTablaConductores.Rows.Count
            ' The match is by name, ignoring case and surrounding spaces. Only the first matching
            ' row is locked.
            If Trim(UCase(conductor.GetNombre)) = Trim(UCase(Me.DGVTablaConductores.Rows(contador).Cells(1).Value)) Then

               ' Deshabilitar la línea.
               Me.DGVTablaConductores.Rows(contador).DefaultCellStyle.BackColor = Color.Red
               Me.DGVTablaConductores.Rows(contador).DefaultCellStyle.ForeColor = Color.Yellow
               Me.DGVTablaConductores.Rows(contador).DefaultCellStyle.SelectionBackColor = Color.Red
               Me.DGVTablaConductores.Rows(contador).DefaultCellStyle.SelectionForeColor = Color.Yellow
               ' ReadOnly blocks editing. Deletion is blocked only through the state of the delete
               ' button.
               Me.DGVTablaConductores.Rows(contador).ReadOnly = True
               seHaEncontrado = True
            Else

               ' Buscar la fila, con el mismo nombre
               contador += 1
            End If
         End While
      Next

      ' Establecer el foco en el listado pero en la primera celda.
      Me.DGVTablaConductores.Focus()
      If Me.DGVTablaConductores.Rows.Count > 0 Then
         Me.DGVTablaConductores.Rows(0).Cells(1).Selected = True
         ' The state of the delete button for the first row is set here, because the grid's
         ' selection is moved by code at this point. This line only ever disables the button.
         If Me.DGVTablaConductores.Rows(0).DefaultCellStyle.BackColor = Color.Red Then
            ' deshabilitar el eliminar
            Me.bEliminarConductor.Enabled = False
         End If
      End If

   End Sub

   ''' <name>DGVTablaConductores_RowEnter</name>
   ''' <summary>
   ''' Entras en una fila del DataGridView. Si la fila actual es roja, no se puede eliminar.
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub DGVTablaConductores_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTablaConductores.RowEnter
      ' The red back colour is the only marker of a locked conductor. This handler and
      ' DeshabilitarConductoresEnLinea both test it, so changing the colour breaks the delete
      ' lock.
      If Me.DGVTablaConductores.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Red Then
         ' deshabilitar el eliminar
         Me.bEliminarConductor.Enabled = False
      Else
         Me.bEliminarConductor.Enabled = True
      End If
   End Sub

   ''' <summary>
   '''   Cada vez que se pulsa ENTER se salta a la siguiente celda (columna por columna).
   ''' En la última columna se pasa a la primera columna de la fila siguiente.
   '''   Sobrescribe ProcessCmdKey por que si no la tecla Intro no mueve el cursor
   ''' ya que esta intercedido con el método Process del padre.
   ''' </summary>
   ''' <param name="msg">Por referencia lo modifica</param>
   ''' <param name="keyData">Que tecla se pulsa</param>
   ''' <returns>Si he cerrado la celda según al tecla</returns>
   ''' <remarks></remarks>
   Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message,
                                              ByVal keyData As Keys) As Boolean

      ' control de tecla escape
      If keyData = Keys.Escape Then
         ' si pulsamos la tecla escape, se cancela todo lo que este en edición (Hay que poner la validación de campos
         ' a falso).
         Me.DGVTablaConductores.CancelEdit()
         ' Returning False lets Escape continue through normal key handling, so the form's
         ' CancelButton, BCancelar, is still triggered. Only Load sets CausesValidation back to
         ' True.
         Me.DGVTablaConductores.CausesValidation = False
         Return False
      Else

         ' grid focus y celda actual
         If Not (Me.DGVTablaConductores.Focused OrElse
         Me.DGVTablaConductores.IsCurrentCellInEditMode) Or
         Me.DGVTablaConductores.CurrentCell Is Nothing Then
            ' Keys are given their normal handling unless the grid has focus or is editing and a
            ' current cell exists.
            Return MyBase.ProcessCmdKey(msg, keyData)
         Else

            ' control de tecla intro
            If keyData <> Keys.Return Then

               ' retornamos si no es intro
               Return MyBase.ProcessCmdKey(msg, keyData)
            Else

               ' celda, columna y fila actual
               Dim celdaActual As DataGridViewCell = Me.DGVTablaConductores.CurrentCell
               Dim columnaActual As Integer = celdaActual.ColumnIndex
               Dim filaActual As Integer = celdaActual.RowIndex

               ' si es la última columna
               If columnaActual = Me.DGVTablaConductores.Columns.Count - 1 Then

                  ' si no es la ultima fila
                  If filaActual <> Me.DGVTablaConductores.Rows.Count - 1 Then

                     ' If moving the cell fails, the error is swallowed and the current cell stays
                     ' where it was.
                     Try

                        ' incrementamos la fila y nos situamos en la primera columna visible
                        Me.DGVTablaConductores.CurrentCell =
                        Me.DGVTablaConductores.Rows(filaActual + 1).Cells(1)
                     Catch
                     End Try
                  End If

               Else

                  Try

                     ' incrementamos la columna de la fila actual
                     Me.DGVTablaConductores.CurrentCell =
                     Me.DGVTablaConductores.Rows(filaActual).Cells(columnaActual + 1)
                  Catch
                  End Try
               End If

               ' Returning True consumes Enter, so the grid's default move down one row does not
               ' run. At the last cell of the last row, Enter does nothing.
               Return True
            End If
         End If
      End If
   End Function

   ''' <name>DGVTablaConductores_Sorted</name>
   ''' <summary>
   ''' Se ha cambiado el orden del DGV, se vuelven a deshabilitar los conductores en línea.
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub DGVTablaConductores_Sorted(sender As Object, e As System.EventArgs) Handles DGVTablaConductores.Sorted
      ' Sorting a bound grid rebuilds its rows, which drops the colour and ReadOnly set on them.
      ' The locking therefore has to be applied again after each sort.
      DeshabilitarConductoresEnLinea()
   End Sub

   Private Sub FEditarConductores_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
      DeshabilitarConductoresEnLinea()
   End Sub

   ''' <name>DGVTablaConductores_CellFormatting</name>
   ''' <summary>
   ''' Cuando de da formato a las celdas, quitamos los espacios de inicio y fin, por si lo introduce
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub DGVTablaConductores_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTablaConductores.CellFormatting
      ' Only the displayed text is trimmed. The stored value keeps its spaces, which is why name
      ' comparisons trim as well.
      If Not e.RowIndex <= -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(CStr(e.Value)) Then
         e.Value = e.Value.ToString.Trim()
      End If
   End Sub

   Private Sub ConductoresBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles ConductoresBindingSource.ListChanged
      MFuncionesGenericas.QuitarFilasDeMas(DGVTablaConductores, e)
   End Sub

   Private Sub FEditarConductores_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
      Call FControladorMDI.VerificarNumVentanasAbiertas()
   End Sub

End Class
