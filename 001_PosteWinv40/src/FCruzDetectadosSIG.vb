Option Compare Text

Imports MClases_Genericas
Imports MapWindow.Interfaces

Public Class FCruzDetectadosSIG

  ''' <summary>
  ''' Lista con los cruzamientos existentes
  ''' </summary>
  Private listaCruzamientos As List(Of CCruzMadre)

  ''' <summary>
  ''' Indica si es la primera vez que se abre el formulario
  ''' </summary>
  Private esPrimeraVez As Boolean = True

  Private listaDatosCruzamientosSIG As List(Of DatosCruzamientoSIGTmp)

  Private listaPuntosPlanta As List(Of CPunto)

  Public Sub New()

    ' Llamada necesaria para el diseñador.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                ControlStyles.DoubleBuffer, True)
    Me.SetStyle(ControlStyles.UserPaint, True)
  End Sub

  ''' <summary>
  ''' Muestra el formulario
  ''' </summary>
  ''' <param name="listaCruzamientos">Listado de cruzamientos</param>
  Public Overloads Function ShowDialog(ByRef listaCruzamientos As List(Of CCruzMadre), _
                                       ByRef listaDatosCruzamientosSIG As List(Of DatosCruzamientoSIGTmp), _
                                       ByRef listaPuntosPlanta As List(Of CPunto))
    ' These lists are kept by reference, not copied; ActualizarCruzamiento reads node lists from
    ' the caller's objects.
    Me.listaDatosCruzamientosSIG = listaDatosCruzamientosSIG
    Me.listaPuntosPlanta = listaPuntosPlanta
    ' The clones must exist before rows are loaded, and the width check sets Accept's state before
    ' the dialog appears.
    ClonarCruzamientos(listaCruzamientos)
    CargarCruzamientos()
    ComprobarAnchuraCruzamientos()
    Return MyBase.ShowDialog()
  End Function

  ''' <summary>
  ''' Crea una copia de los cruzamientos que se modificaran en el formulario
  ''' </summary>
  ''' <param name="listaCruzamientos">Listado original de cruzamientos</param>
  Private Sub ClonarCruzamientos(ByRef listaCruzamientos As List(Of CCruzMadre))
    ' Edits go to clones, so Cancel leaves the caller's crossings untouched. The edited copies are
    ' reachable only through GetListaCuzamientos.
    Me.listaCruzamientos = New List(Of CCruzMadre)
    Dim cruz As CCruzMadre
    For Each cruz In listaCruzamientos
      Me.listaCruzamientos.Add(cruz.Clonar)
    Next
  End Sub

  Public Function GetListaCuzamientos() As List(Of CCruzMadre)
    Return Me.listaCruzamientos
  End Function

  ''' <summary>
  ''' Muestra los casos en los que los datos del cruzamiento han de ser editables o no
  ''' </summary>
  Private Sub AsignarColoresDGV()

    TipoCruzamientoDataGridViewTextBoxColumn.ReadOnly = True
    DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.ReadOnly = True
    TipoCruzamientoDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Gray
    DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.DefaultCellStyle.ForeColor = Color.Gray
    TipoCruzamientoDataGridViewTextBoxColumn.DefaultCellStyle.SelectionBackColor = Color.Red
    DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.DefaultCellStyle.SelectionBackColor = Color.Red
    TipoCruzamientoDataGridViewTextBoxColumn.DefaultCellStyle.SelectionForeColor = Color.Yellow
    DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.DefaultCellStyle.SelectionForeColor = Color.Yellow

    Dim cruz As Object = Nothing

    ' listaDatosCruzamientosSIG and the grid rows are read by the same index as listaCruzamientos,
    ' so all three must share length and order. Columns are NotSortable, so row order stays as
    ' loaded.
    For i As Integer = 0 To listaCruzamientos.Count - 1
      cruz = listaCruzamientos.Item(i)

      'la anchura no es editable en los cruzamientos de tipo polígono ni en los de estos tipos
      If listaDatosCruzamientosSIG(i).tipoShapeFile = eLayerType.PolygonShapefile OrElse _
         cruz.GetTipoCruzamiento = TCruzamientos.ALINEACION OrElse _
         cruz.GetTipoCruzamiento = TCruzamientos.CAMINO_EXISTENTE OrElse _
         cruz.GetTipoCruzamiento = TCruzamientos.DESCAMPADO_ESPECIAL Then

        ' Cell 3 is the Anchura column; making it read-only also makes VerificarDatosTipoNumericos
        ' skip it.
        DGVCruzamientos.Rows(i).Cells(3).ReadOnly = True
        DGVCruzamientos.Rows(i).Cells(3).Style.ForeColor = Color.Gray
        DGVCruzamientos.Rows(i).Cells(3).Style.SelectionBackColor = Color.Red
        DGVCruzamientos.Rows(i).Cells(3).Style.SelectionForeColor = Color.Yellow
      Else
        DGVCruzamientos.Rows(i).Cells(3).ReadOnly = False
      End If
    Next
  End Sub


  ''' <summary>
  ''' Carga la lista de cruzamientos en la DataGridView del formulario
  ''' </summary>
  Private Sub CargarCruzamientos()
    For i As Integer = 0 To listaCruzamientos.Count - 1
      ' Object allows late-bound calls, so each crossing subclass's methods resolve at run time.
      Dim cruz As Object = listaCruzamientos.Item(i)
      Select Case cruz.GetTipoCruzamiento()
        Case Is = TCruzamientos.BORDILLO, TCruzamientos.CAMINOS, TCruzamientos.CAMINOS_CON_AVISO, _
        TCruzamientos.DESCAMPADO_ESPECIAL_2, TCruzamientos.DENTRO_POBLADO, _
        TCruzamientos.DESCAMPADO_ESPECIAL_2_CON_AVISO
          Dim datosCruz = listaDatosCruzamientosSIG.Item(i)
          If datosCruz.tipoShapeFile = eLayerType.PointShapefile Then
            ' Point layers show the crossing's own width; other layers show the width measured
            ' along the route. All values are rounded to 4 decimals.
            DSCruzamientos.Tables(0).Rows.Add( _
                      {ObtenerNombreTipoCruzamiento(cruz.GetTipoCruzamiento()), _
                      cruz.GetDenominacion(), _
                      Math.Round(cruz.GetDistanciaPuntoOrigen, 4), _
                      Math.Round(cruz.GetAnchuraCruz, 4), _
                      Math.Round(cruz.GetDistMinVert, 4)})
          Else
            DSCruzamientos.Tables(0).Rows.Add( _
                      {ObtenerNombreTipoCruzamiento(cruz.GetTipoCruzamiento()), _
                      cruz.GetDenominacion(), _
                      Math.Round(cruz.GetDistanciaPuntoOrigen, 4), _
                      Math.Round(cruz.GetAnchuraCruzEnTrazado, 4), _
                      Math.Round(cruz.GetDistMinVert, 4)})
          End If

        Case Is = TCruzamientos.LUGAR_SEÑALADO
          ' Marked places take their width from the SIG data rather than from the crossing.
          DSCruzamientos.Tables(0).Rows.Add( _
                       {ObtenerNombreTipoCruzamiento(cruz.GetTipoCruzamiento()), _
                       cruz.GetDenominacion(), _
                       Math.Round(cruz.GetDistanciaPuntoOrigen, 4), _
                       Math.Round(listaDatosCruzamientosSIG.Item(i).anchuraCruz, 4), _
                       Math.Round(cruz.GetDistMinVert, 4)})
        Case Else
          ' Types without an editable width get SIN_VALOR, which the numeric check skips.
          DSCruzamientos.Tables(0).Rows.Add( _
                      {ObtenerNombreTipoCruzamiento(cruz.GetTipoCruzamiento()), _
                      cruz.GetDenominacion(), _
                      Math.Round(cruz.GetDistanciaPuntoOrigen, 4), _
                      SIN_VALOR, _
                      Math.Round(cruz.GetDistMinVert, 4)})
      End Select
    Next i
    AddHandler DGVCruzamientos.RowValidating, AddressOf VerificarCampos
    ' Rows(0) would fail on an empty list, hence the count check.
    If DGVCruzamientos.RowCount > 0 Then
      DGVCruzamientos.Rows(0).Cells(0).Selected = True
    End If
  End Sub

  ''' <summary>
  ''' Vacia el DataSet del formulario
  ''' </summary>
  Private Sub VaciarDataSet()
    DSCruzamientos.Tables(0).Rows.Clear()
  End Sub


  ''' <summary>
  ''' Verifica que no se han dejado campos vacios
  ''' </summary>
  Private Sub VerificarCampos(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
    ' Validation is skipped while Cancel has focus, so the user can leave a row with invalid data
    ' in order to cancel.
    If Not BCancelar.Focused() Then
      If Not VerificarCamposNoNulos() OrElse _
        ExisteDuplicadoEnDenominacion() OrElse _
       Not VerificarDatosTipoNumericos() Then
        e.Cancel = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Verifica si ya existe algún cruzamiento con una denominación dada
  ''' </summary>
  Private Function ExisteDuplicadoEnDenominacion()
    Dim existe = False
    ' The comparison is trimmed and case-insensitive, so " Calle A" and "calle a" count as
    ' duplicates. The current row is excluded so it does not match itself.
    Dim deno = DGVCruzamientos.CurrentRow.Cells(1).Value.ToString
    Dim i As Integer = 0
    ' The loop stops at the first duplicate, so only one message is shown.
    While Not existe And i < DGVCruzamientos.Rows.Count
      If i <> DGVCruzamientos.CurrentRow.Index Then
        If Trim(UCase(deno)) = Trim(UCase(DGVCruzamientos.Rows(i).Cells(1).Value.ToString)) Then
          MsgBox("Ya existe un cruzamiento con dicha denominación.", MsgBoxStyle.Critical, "Error asignación denominación")
          DGVCruzamientos.Rows(DGVCruzamientos.CurrentRow.Index).Cells(1).Selected() = True
          existe = True
        End If
      End If
      i += 1
    End While
    Return existe
  End Function

  ''' <summary>
  ''' Reescala los elementos del formulario al redimensionarlo
  ''' </summary>
  Private Sub FListaCruzamientos_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
    If Navegador.Parent IsNot Nothing Then
      ' Integer division centres the navigator. For example, a 578-wide parent and 227-wide bar
      ' give Left = 175.
      Navegador.Left = (Navegador.Parent.ClientSize.Width - Navegador.Width) \ 2
    End If
  End Sub

  ''' <summary>
  ''' Se asignan los datos editados en el formulario y
  ''' se cierra el formulario con éxito.
  ''' </summary>
  Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
    ' DialogResult OK closes the modal dialog; when either check fails the dialog stays open with
    ' the offending cell in edit mode. Mono's grid raises no RowValidating: the row check (unique names) runs here too.
    If VerificarCamposNoNulos() AndAlso VerificarDatosTipoNumericos() AndAlso MFuncionesGenericas.FilasValidas(DGVCruzamientos, 1, AddressOf VerificarCampos) Then
      Me.DialogResult = Windows.Forms.DialogResult.OK
    End If
  End Sub

  ''' <summary>
  ''' Verifica que los datos editables son siempre mayores que 0
  ''' </summary>
  Private Function VerificarDatosTipoNumericos() As Boolean
    Dim todoOk As Boolean = True
    Dim cell As DataGridViewCell
    For a = 0 To DGVCruzamientos.Rows.Count - 1
      ' The scan starts at column 2 because type and name are text. Column-level ReadOnly makes
      ' Distancia cells read-only, so only Anchura and Altura are checked.
      For lCols As Integer = 2 To DGVCruzamientos.ColumnCount - 1
        cell = DGVCruzamientos.Rows(a).Cells(lCols)

        If cell.ReadOnly Then
          Continue For
        End If

        'es posible que el valor sea cadena vacia. omitimos la comprobación en este caso
        If cell.Value.ToString <> SIN_VALOR Then
          ' OrElse keeps the late-bound <= 0 comparison from running on non-numeric text. Zero is
          ' rejected as well as negatives.
          If Not IsNumeric(cell.Value) OrElse cell.Value <= 0 Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", _
                      DGVCruzamientos.Columns(cell.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
            DGVCruzamientos.CurrentCell = DGVCruzamientos.Rows(a).Cells(lCols)
            DGVCruzamientos.BeginEdit(True)
            Return False
          End If
        End If
      Next
    Next
    Return todoOk
  End Function

  ''' <summary>
  ''' Verifica que no se han dejado campos en la tabla vacios.
  ''' </summary>
  Private Function VerificarCamposNoNulos() As Boolean
    Dim todoOk As Boolean = True
    Dim cell As DataGridViewCell
    For a = 0 To DGVCruzamientos.Rows.Count - 1
      For lCols As Integer = 0 To DGVCruzamientos.ColumnCount - 1
        cell = DGVCruzamientos.Rows(a).Cells(lCols)
        ' Convert.ToString turns DBNull into an empty string, so unset cells are caught here.
        If String.IsNullOrEmpty(Convert.ToString(cell.Value)) Then
          MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", _
                               DGVCruzamientos.Columns(cell.ColumnIndex).HeaderText), _
                 MsgBoxStyle.Critical, "Dato incompleto")
          DGVCruzamientos.CurrentCell = DGVCruzamientos.Rows(a).Cells(lCols)
          DGVCruzamientos.BeginEdit(True)
          Return False
        End If
      Next
    Next
    Return todoOk
  End Function


  ''' <summary>
  ''' Cambia la anchura del cruzamiento en función de la anchura introducida por el usuario. Dicho cambio se realizará
  ''' de modo simétrico. De modo que los vértices obtenidos sean coherentes con la distancia al punto de inicio planta 
  ''' calculada, (en el caso de que sea modificada) y con la anchura introducida por el usuario.
  ''' </summary>
  ''' <param name="posCruz">Posición del cruzamiento dentro de su lista</param>
  ''' <param name="anchuraCruz">Nueva Anchura del cruzamiento</param>
  Private Function ActualizarCruzamiento(ByVal posCruz As Integer, ByVal anchuraCruz As Double)
    Dim cruz As Object = listaCruzamientos(posCruz)
    Dim distPuntoOrigenCruz1, distPuntoOrigenCruz2 As Double
    Select Case cruz.GetTipoCruzamiento()
      ' Any type outside these two Case lists is returned unchanged, so the caller just rewrites its
      ' current distance.
      Case Is = TCruzamientos.BORDILLO, TCruzamientos.CAMINOS, TCruzamientos.CAMINOS_CON_AVISO, _
      TCruzamientos.DESCAMPADO_ESPECIAL_2, TCruzamientos.DESCAMPADO_ESPECIAL_2_CON_AVISO

        '01. Actualizamos la anchura del cruzamiento. 
        cruz.SetAnchuraCruz(anchuraCruz)

        '02. Actualizamos los vertices del cruzamiento. Hemos de desplazar las polilineas de cruzamiento paralelamente
        ' tanto en caso de que se disminuya o se aumente la anchura del cruzamiento. De modo que el centro siempre sea el mismo
        Dim polilineaCruz1 As CPolilinea = cruz.GetEntidadBorder1
        ' Border 1 is offset by minus half the new width and border 2 by plus half, both from the
        ' original SIG nodes, so the centre line stays fixed. For example, a width of 6 puts the
        ' borders 3 units either side.
        polilineaCruz1.SetListaPuntos( _
          FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(posCruz).listaNodos, _
                                                           -cruz.GetAnchuraCruz / 2))

        '03. Se guarda la distancia al punto de origen del cruz 1 para compararla con la de los demás cruzamientos
        distPuntoOrigenCruz1 = FPlanos.GetPlanta.CalcularDistPuntoOrigen(CType(polilineaCruz1.GetListaPuntos, List(Of CPunto)), listaPuntosPlanta)

        '04. Se realizan los mismo cálculos para la polilinea que actua como límite del cruzamiento de la cruzada paralelo al tend
        Dim polilineaCruz2 As CPolilinea = cruz.GetEntidadBorder2
        polilineaCruz2.SetListaPuntos( _
          FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(posCruz).listaNodos, _
                                                           cruz.GetAnchuraCruz / 2))

        '05. Se guarda la distancia al punto de origen del cruz 2 para compararla con la de los demás cruzamientos
        distPuntoOrigenCruz2 = FPlanos.GetPlanta.CalcularDistPuntoOrigen(CType(polilineaCruz2.GetListaPuntos, List(Of CPunto)), listaPuntosPlanta)

        '06. Usamos la polilínea de medida máxima horizontal como medida de referencia. Actualizamos la posición de la misma
        cruz.SetEntidadBorder2(polilineaCruz2)

        '07. Igualmente, se usa la que tenga una distancia al punto origen menor, como referencia para calcular la distancia al origen
        'del cruzamiento. En caso de ser la derecha, calculamos el desplazamiento que ha de hacerse para todo el cruzamiento
        'La izquierda se queda tal y como está ya construido.
        If distPuntoOrigenCruz2 < distPuntoOrigenCruz1 Then
          '07.1 Actualizamos distancia al punto origen
          cruz.SetDistanciaPuntoOrigen(distPuntoOrigenCruz2)

          '07.2 La entidad 1 se pasa a ser la segunda y la 2 la 1.
          Dim polilinea1 As CPolilinea = cruz.GetEntidadBorder1
          ' Swap the borders so that border 1 is always the one nearer the route start, which
          ' makes the smaller distance the crossing's origin distance.
          cruz.SetEntidadBorder1(cruz.GetEntidadBorder2)
          cruz.SetEntidadBorder2(polilinea1)
        Else
          '07.3 Actualizamos distancia al punto origen
          cruz.SetDistanciaPuntoOrigen(distPuntoOrigenCruz1)
        End If

        '08. Actualizamos la anchura en trazado.La forma de calcularla está fijada en el ejemplo de bordillo... tramo cortado
        cruz.SetAnchuraCruzEnTrazado(Math.Abs(distPuntoOrigenCruz2 - distPuntoOrigenCruz1))

        'actualizamos el estado de la anchura de los cruzamientos
        ComprobarAnchuraCruzamientos()
      ' For marked places and inside-town crossings only the origin distance and in-trace width
      ' change; the border entities are not touched.
      Case Is = TCruzamientos.LUGAR_SEÑALADO, TCruzamientos.DENTRO_POBLADO

        '01. Creamos una copia del listado original y calculamos las distancias al punto origen
        Dim distMinCruz1 As Double = _
                        FPlanos.GetPlanta.CalcularDistPuntoOrigen( _
                        FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(posCruz).listaNodos, _
                                                                         -anchuraCruz / 2), listaPuntosPlanta)

        Dim distMinCruz2 As Double = _
                        FPlanos.GetPlanta.CalcularDistPuntoOrigen( _
                        FPlanos.GetPlanta.CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(posCruz).listaNodos, _
                                                                         anchuraCruz / 2), listaPuntosPlanta)

        '02. Se actualizan la distancia al punto origen(la más pequeña) y la anchura en trazado del cruzamiento
        cruz.SetDistanciaPuntoOrigen(MFuncionesGenericas.MinDouble(distMinCruz1, distMinCruz2))
        ' Abs makes the in-trace width independent of which offset side lies nearer the origin.
        ' For example, distances of 104 and 98 give a width of 6 and an origin distance of 98.
        cruz.SetAnchuraCruzEnTrazado(Math.Abs(distMinCruz2 - distMinCruz1))

        'actualizamos el estado de la anchura de los cruzamientos
        ComprobarAnchuraCruzamientos()
    End Select
    Return cruz
  End Function

  ''' <summary>
  ''' Comprueba si la anchura de los cruzamientos de tipo lugar señalado es superior a la distancia al punto 
  ''' origen del mismo, de modo que en el caso de enviar una solicitud gis de nuestro propio trazado se sobrepasen
  ''' las coordenadas de inicio del mismo
  ''' </summary>
  Private Sub ComprobarAnchuraCruzamientos()
    For Each cruz As Object In listaCruzamientos
      ' A distance of zero or less means a border was pushed past the route start. Accept stays
      ' disabled while any crossing is in that state. An empty list enables Accept.
      If cruz.GetDistanciaPuntoOrigen <= 0 Then
        BAceptar.Enabled = False
        ControlErrores.SetError(LError, "Se han detectado cruzamientos cuya anchura sobrepasa " & _
                                        "los límites del trazado!")
        Exit Sub
      End If
    Next
    ' Setting an empty message clears the error icon next to LError.
    ControlErrores.SetError(LError, "")
    BAceptar.Enabled = True
  End Sub

  ''' <summary>
  ''' Se añade el manejador de eventos para controlar el tipo de carácter introducido en la
  ''' tabla que sólo puede ser numérico.
  ''' </summary>
  Private Sub EditandoControlCruzDetectadosDGV(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGVCruzamientos.EditingControlShowing

    ' Every grid column is a text box column, so the editing control is always a TextBox.
    If CType(e.Control, TextBox).ReadOnly Then
      Exit Sub
    End If

    'el evento keypress selecciona entadas individuales de teclado. Al asignarlo dentro de la función
    'evitamos que se ejecutara el evento si el datagridview de listacruzamientos no estuviera en modo edición 
    'y el cursor se situara encima de dicha columna
    RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
    AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
    RemoveHandler e.Control.KeyUp, AddressOf CellDGV_KeyUp
    AddHandler e.Control.KeyUp, AddressOf CellDGV_KeyUp
  End Sub

  ''' <summary>
  ''' Verifica que el carácter introducido por el usuario es de tipo numérico
  ''' </summary>
  Private Sub ValidarCaracterEnDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    'NOTA: SÓLO SE APLICA PARA LA ANCHURA QUE ES EDITABLE
    If DGVCruzamientos.CurrentCell.ColumnIndex = 3 Then

      If e.KeyChar = Chr(Keys.Back) Then
        'Permitimos que la tecla de retroceso pueda utilizarse
        Exit Sub
      ElseIf e.KeyChar = "." Then
        ' A typed point is turned into a comma, the only decimal separator this filter lets
        ' through. The filter covers only Anchura; Altura is checked later by
        ' VerificarDatosTipoNumericos.
        e.KeyChar = ","
      ElseIf Not (e.KeyChar = "," OrElse Char.IsNumber(e.KeyChar)) Then
        'Solamente permite números y la coma decimal
        e.Handled = True
      End If

    End If
  End Sub

  ''' <summary>
  ''' Intercepta a Windows para capturar mensajes(Win32) que lleguen.
  ''' </summary>
  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

    Select Case m.Msg 'Otra forma de gestionar mensajes pasados por windows
      Case 16 'WM_CLOSE
    End Select
    MyBase.WndProc(m)
  End Sub

  ''' <summary>
  ''' Realiza modificaciones estéticas de visualización. Elimina los espacios en blanco, por ejemplo, que
  ''' pueda haber al final de una cadena.
  ''' </summary>
  ''' <remarks>USAR EL EVENTO ROWVALIDATED CUANDO SE QUIERAN APLICAR CAMBIOS AL CRUZAMIENTO EN SI</remarks>
  Private Sub DGVCruzamientos_CellFormatting(ByVal sender As System.Object, _
                                             ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
                                             Handles DGVCruzamientos.CellFormatting
    'Es necesario comprobar que no es nulo o vacio porque da error al hacer la conversión a string 
    'ToString de DBNull is not valid.
    If e.RowIndex > -1 AndAlso _
       e.Value IsNot DBNull.Value AndAlso _
       Not String.IsNullOrEmpty(e.Value) Then

      'Elimina los espacios en blanco
      e.Value = e.Value.ToString.Trim
    End If
  End Sub

  ''' <summary>
  ''' Se Ejecuta cuando se va a cerrar el formulario
  ''' </summary>
  Private Sub FListaCruzamientos_FormClosing(ByVal sender As System.Object, _
                                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                             Handles Me.FormClosing
    ' Loading appends rows, so clearing them on close keeps a later ShowDialog on this instance
    ' from duplicating the list.
    VaciarDataSet()
    FormFade(Me, "out")
  End Sub

  ''' <summary>
  ''' Se Ejecuta cuando es la primera vez que se abre el formulario
  ''' </summary>
  Private Sub FAnchuraCruzSIG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' esPrimeraVez limits scaling to one run per instance, so repeated loads do not compound it.
    If esPrimeraVez Then
      EscalarFormulario(Me)
      esPrimeraVez = False
    End If
    FormFade(Me, "in")
  End Sub

  ''' <summary>
  ''' Asigna los estilos de color a la dataGridView del formulario
  ''' </summary>
  Private Sub FAnchuraCruzSIG_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    ' Per-row cell styles are applied once the form is shown, so they target the rows bound from
    ' CargarCruzamientos.
    AsignarColoresDGV()
  End Sub

  ''' <summary>
  ''' Actualiza la información del cruz cuando se produce un cambio en el datagridview. 
  ''' </summary>
  Private Sub CellDGV_KeyUp(ByVal sender As Object, ByVal e As System.EventArgs)
    ' EndEdit commits the typed text so CurrentCell.Value holds it. Widths are therefore
    ' recalculated on every key release.
    DGVCruzamientos.EndEdit()

    Select Case DGVCruzamientos.CurrentCell.ColumnIndex
      Case Is = 1 ' Denominación
        listaCruzamientos.Item(DGVCruzamientos.CurrentCell.RowIndex).SetDenominacion( _
                                                 DGVCruzamientos.CurrentCell.Value.ToString)

      Case Is = 3 ' Anchura
        If IsNumeric(DGVCruzamientos.CurrentCell.Value) Then
          Dim rowIndex As Integer = DGVCruzamientos.CurrentCell.RowIndex
          ' Only the origin distance is written back to the grid; the in-trace width is kept on
          ' the crossing object alone.
          DGVCruzamientos.Rows(rowIndex).Cells(2).Value = _
                      ActualizarCruzamiento(rowIndex, _
                                            DGVCruzamientos.CurrentCell.Value).GetDistanciaPuntoOrigen
        End If

      Case Is = 4 ' Altura

        If IsNumeric(DGVCruzamientos.CurrentCell.Value) Then
          listaCruzamientos.Item(DGVCruzamientos.CurrentCell.RowIndex).SetDistMinVert( _
                                                 CDbl(DGVCruzamientos.CurrentCell.Value))
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Libera memoria utilizada por el formulario
  ''' </summary>
  Public Sub LiberarMemoria()
    ' This drops references only; nothing is disposed.
    listaCruzamientos = Nothing
    listaDatosCruzamientosSIG = Nothing
    listaPuntosPlanta = Nothing
  End Sub
End Class
