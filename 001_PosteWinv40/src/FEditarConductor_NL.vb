' Edits or displays one conductor's data in a modal form: name, type, section, diameter, unit
' weight, breaking load, reference temperature, and the elastic, thermal and five-coefficient
' arrays for the outer and inner strands. A ShowDialog overload first picks the mode: new, edit or
' read-only. It then sets Enabled states, resets or fills the boxes and stores the list of names
' to check against before the base ShowDialog raises Load. Load scales the form once, attaches the
' change handlers in editable mode and runs the first validation. Closing detaches those handlers.
' After the dialog returns, the caller reads the entered values with GetConductorNL.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports MClases_Genericas_NL

''' <summary>
''' The same instance can be shown more than once: each ShowDialog overload resets the per-show
''' state, while esPrimeraVez persists across shows.
''' </summary>
Public Class FEditarConductor_NL

#Region "Constructor"
  ' Inicializa un nuevo formulario
  Sub New()
    InitializeComponent()
    ' Double buffering with all painting done in WM_PAINT cuts flicker when the form and its many
    ' boxes repaint; UserPaint has the form paint itself instead of the operating system.
    Me.SetStyle(
        System.Windows.Forms.ControlStyles.AllPaintingInWmPaint _
        Or System.Windows.Forms.ControlStyles.DoubleBuffer,
        True)
    Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
  End Sub
#End Region

#Region "Variables globales del Formulario"
  ' Identificador del conductor que se está editando
  Dim id As Long, esPrimeraVez As Boolean = True
  ''' <summary>
  ''' Names the entered name must not repeat; Nothing switches the duplicate check off entirely.
  ''' </summary>
  Private listaDenominacion As List(Of String) = Nothing
  ''' <summary>
  ''' Each ShowDialog overload sets this first; it drives the Enabled states, which buttons are
  ''' visible and whether Load wires the validation handlers.
  ''' </summary>
  Private esModoSoloLectura As Boolean
#End Region

#Region "Métodos Públicos"

#Region "ShowDialog"
  ''' <summary>
  ''' Opens a blank, editable form for a new conductor with id 0. The list is stored before
  ''' MyBase.ShowDialog because the Load handler runs the duplicate check at once.
  ''' </summary>
  Public Overloads Function ShowDialog(ByRef listaDenominacion As List(Of String)) As DialogResult
    esModoSoloLectura = False
    AsignarEnabledATextBox()
    ResetearCampos()
    id = 0
    Me.listaDenominacion = listaDenominacion
    Return MyBase.ShowDialog()
  End Function

  ''' <summary>
  ''' Opens an existing row, read-only only when the caller asks; the id comes from the row's first
  ''' configured column.
  ''' </summary>
  Public Overloads Function ShowDialog(ByRef dataRowConductor As DataRow, ByRef listaDenominacion As List(Of String),
                                       Optional ByVal esModoSoloLectura As Boolean = False) As DialogResult
    Me.esModoSoloLectura = esModoSoloLectura
    AsignarEnabledATextBox()
    RellenarCampos(dataRowConductor)
    Me.listaDenominacion = listaDenominacion
    Return MyBase.ShowDialog()
  End Function

  ''' <summary>
  ''' Always read-only and with no name list, so the duplicate check passes trivially and Load wires
  ''' no handlers.
  ''' </summary>
  Public Overloads Function ShowDialog(ByRef conductorNL As CConductorNL) As DialogResult
    Me.esModoSoloLectura = True
    AsignarEnabledATextBox()
    RellenarCampos(conductorNL)
    Me.listaDenominacion = Nothing
    Return MyBase.ShowDialog()
  End Function
#End Region

#Region "GetConductorNL"
  ' Devuelve el conductor con los valores introducidos en el formulario
  Public Function GetConductorNL(Optional ByRef conductorNL As CConductorNL = Nothing) As CConductorNL

    ' A caller may pass an existing object to have it overwritten; otherwise a new one is built.
    ' Every box must hold text CDbl accepts, or this throws InvalidCastException; ValidarNumerico
    ' on Leave is the only guard before this point.
    If conductorNL Is Nothing Then
      conductorNL = New CConductorNL
    End If

    ' id is 0 for a conductor opened through the list-only overload.
    conductorNL.SetId(CInt(id))
    conductorNL.SetNombre(Trim(TBNombre.Text))
    conductorNL.SetTipo(Trim(TBTipo.Text))
    conductorNL.SetSeccion(CDbl(TBSeccion.Text))
    conductorNL.SetDiametroExterior(CDbl(TBDiamExt.Text))
    conductorNL.SetPesoUnitario(CDbl(TBPesoUnitario.Text))
    conductorNL.SetCargaDeRotura(CDbl(TBCargaRotura.Text))
    conductorNL.SetTemperaturaReferencia(CDbl(TBTemperaturaReferencia.Text))

    ' Hilos Exteriores
    Dim vector() As Double
    conductorNL.SetHilosExt_ModuloElast(CDbl(TBHiloExt_ModElast.Text))
    conductorNL.SetHilosExt_CoefDilTerm(CDbl(TBHiloExt_CoefDilTerm.Text))
    ' Each coefficient array is taken from the object, its first five slots are overwritten, and
    ' it is passed back through the matching setter, so each getter must return at least five
    ' elements.
    vector = conductorNL.GetHilosExt_EsfDef_A
    vector(0) = CDbl(TBHilosExt_EsfDef_a0.Text)
    vector(1) = CDbl(TBHilosExt_EsfDef_a1.Text)
    vector(2) = CDbl(TBHilosExt_EsfDef_a2.Text)
    vector(3) = CDbl(TBHilosExt_EsfDef_a3.Text)
    vector(4) = CDbl(TBHilosExt_EsfDef_a4.Text)
    conductorNL.SethilosExt_EsfDef_A(vector)
    vector = conductorNL.GetHilosExt_Fluencia_C
    vector(0) = CDbl(TBHilosExt_Fluencia_c0.Text)
    vector(1) = CDbl(TBHilosExt_Fluencia_c1.Text)
    vector(2) = CDbl(TBHilosExt_Fluencia_c2.Text)
    vector(3) = CDbl(TBHilosExt_Fluencia_c3.Text)
    vector(4) = CDbl(TBHilosExt_Fluencia_c4.Text)
    conductorNL.SethilosExt_Fluencia_C(vector)

    ' Hilos Interiores
    conductorNL.SetHilos_Int_Ext_Diferentes(CBHilosIntExt_Diferentes.Checked)
    ' Interior values are read and stored even when the checkbox is clear and their boxes are
    ' hidden; they then carry whatever the boxes last held.
    conductorNL.SetHilosInt_ModuloElast(CDbl(TBHiloInt_ModElast.Text))
    conductorNL.SetHilosInt_CoefDilTerm(CDbl(TBHiloInt_CoefDilTerm.Text))
    vector = conductorNL.GetHilosInt_EsfDef_B
    vector(0) = CDbl(TBHilosInt_EsfDef_b0.Text)
    vector(1) = CDbl(TBHilosInt_EsfDef_b1.Text)
    vector(2) = CDbl(TBHilosInt_EsfDef_b2.Text)
    vector(3) = CDbl(TBHilosInt_EsfDef_b3.Text)
    vector(4) = CDbl(TBHilosInt_EsfDef_b4.Text)
    conductorNL.SethilosInt_EsfDef_B(vector)
    vector = conductorNL.GetHilosInt_Fluencia_D
    vector(0) = CDbl(TBHilosInt_Fluencia_d0.Text)
    vector(1) = CDbl(TBHilosInt_Fluencia_d1.Text)
    vector(2) = CDbl(TBHilosInt_Fluencia_d2.Text)
    vector(3) = CDbl(TBHilosInt_Fluencia_d3.Text)
    vector(4) = CDbl(TBHilosInt_Fluencia_d4.Text)
    conductorNL.SethilosInt_Fluencia_D(vector)

    Return conductorNL
  End Function
#End Region

#End Region


#Region "Métodos Privados"

#Region "Métodos de control de errores"
  ' Indica que el formulario se está cerrando para que queden consistentes los controles del mismo
  Private Sub CerrandoFormulario(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Handlers are removed under the same condition Load used to add them, so repeated shows of
    ' this instance do not stack handlers.
    If Not esModoSoloLectura Then
      RemoveHandler CBHilosIntExt_Diferentes.CheckedChanged, AddressOf CBHilosIntExt_Diferentes_CheckedChanged
      ' Eventos para comprobar si algún campo es nulo
      RemoveHandler TBNombre.TextChanged, AddressOf TextBox_Changed
      RemoveHandler TBTipo.TextChanged, AddressOf TextBox_Changed
      RemoveHandler TBNombre.TextChanged, AddressOf TextBox_Changed
    End If
    MFuncionesGenericas.FormFade(Me, "out")
  End Sub
#End Region

#Region "Métodos de validaciones específicas"

#Region "CBHilosIntExt_Diferentes_CheckedChanged"
  ' Si no se han establecido hilos interiores y exteriores distintos no se permite el acceso a los datos de los hilos interiores
  Private Sub CBHilosIntExt_Diferentes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Attached only in editable mode from Load, so setting Checked while filling the boxes does
    ' not reach this handler.
    VisibilidadHilosInteriores(CBHilosIntExt_Diferentes.Checked)
  End Sub
#End Region

#Region "VisibilidadHilosInteriores"
  ' Actualiza la visibilidad del campo de los hilos interiores
  Private Sub VisibilidadHilosInteriores(ByVal visible As Boolean)
    ' Only hides the labels, boxes and groups; their values remain and are still read by
    ' GetConductorNL and BGrafica_Click.
    LHiloInt_ModElast.Visible = visible : TBHiloInt_ModElast.Visible = visible
    LHiloInt_CoefDilTerm.Visible = visible : TBHiloInt_CoefDilTerm.Visible = visible
    GBHilosInt_EsfuerzosDef.Visible = visible
    GBHilosInt_Fluencia.Visible = visible
  End Sub
#End Region

#Region "ValidarCaracter"
  ' Hace que los únicos caracteres aceptados en un cuadro de texto sean los numéricos. Con el punto cambiado por la
  ' coma, el signo menos '-' y el borrado de textBox
  Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
  Handles TBDiamExt.KeyPress, TBHiloInt_CoefDilTerm.KeyPress, TBHiloInt_ModElast.KeyPress, TBHiloExt_CoefDilTerm.KeyPress, _
  TBHiloExt_ModElast.KeyPress, TBCargaRotura.KeyPress, TBSeccion.KeyPress, TBPesoUnitario.KeyPress, _
  TBHilosInt_EsfDef_b4.KeyPress, TBHilosInt_EsfDef_b3.KeyPress, TBHilosInt_EsfDef_b2.KeyPress, _
  TBHilosInt_EsfDef_b1.KeyPress, TBHilosInt_EsfDef_b0.KeyPress, TBHilosExt_Fluencia_c4.KeyPress, _
  TBHilosExt_Fluencia_c3.KeyPress, TBHilosExt_Fluencia_c2.KeyPress, TBHilosExt_Fluencia_c1.KeyPress, _
  TBHilosExt_Fluencia_c0.KeyPress, TBHilosExt_EsfDef_a4.KeyPress, TBHilosExt_EsfDef_a3.KeyPress, _
  TBHilosExt_EsfDef_a2.KeyPress, TBHilosExt_EsfDef_a1.KeyPress, TBHilosExt_EsfDef_a0.KeyPress, _
  TBHilosInt_Fluencia_d4.KeyPress, TBHilosInt_Fluencia_d3.KeyPress, TBHilosInt_Fluencia_d2.KeyPress, _
  TBHilosInt_Fluencia_d1.KeyPress, TBHilosInt_Fluencia_d0.KeyPress, TBTemperaturaReferencia.KeyPress

    ' '.' becomes ',' before any other check and is accepted in every box, so the separator typed
    ' is always a comma; whether CDbl and IsNumeric then read it as a decimal depends on the
    ' current culture.
    If e.KeyChar = "." Then e.KeyChar = CChar(",") : Exit Sub

    ' These eight boxes take digits, comma and backspace only; the remaining boxes, the
    ' coefficient arrays and the reference temperature, also take '-'. For example, '-' typed in
    ' TBSeccion is discarded but kept in TBHilosExt_EsfDef_a0.
    If sender Is TBDiamExt _
    OrElse sender Is TBCargaRotura _
    OrElse sender Is TBSeccion _
    OrElse sender Is TBPesoUnitario _
    OrElse sender Is TBHiloInt_ModElast _
    OrElse sender Is TBHiloInt_CoefDilTerm _
    OrElse sender Is TBHiloExt_ModElast _
    OrElse sender Is TBHiloExt_CoefDilTerm Then
      ' Si no es un carácter numérico no se lo permitimos
      If (e.KeyChar <> "," AndAlso e.KeyChar <> vbBack) AndAlso Not Char.IsNumber(e.KeyChar) Then
        ' Handled = True drops the keystroke. Only single keys are filtered, so text such as
        ' '1,,2' or a pasted value passes and is left to ValidarNumerico.
        e.Handled = True
      End If
    Else
      If (e.KeyChar <> "," AndAlso e.KeyChar <> vbBack) AndAlso e.KeyChar <> "-" AndAlso _
        Not Char.IsNumber(e.KeyChar) Then
        e.Handled = True
      End If
    End If

  End Sub
#End Region

#Region "ValidarNumerico"
  ' Si el valor que el usuario ha introducido en un campo es erróneo, muestro el mensaje de error.
  Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBDiamExt.Leave, _
  TBHiloInt_CoefDilTerm.Leave, TBHiloInt_ModElast.Leave, TBHiloExt_CoefDilTerm.Leave, TBHiloExt_ModElast.Leave, _
  TBCargaRotura.Leave, TBSeccion.Leave, TBPesoUnitario.Leave, TBHilosInt_EsfDef_b4.Leave, TBHilosInt_EsfDef_b3.Leave, _
  TBHilosInt_EsfDef_b2.Leave, TBHilosInt_EsfDef_b1.Leave, TBHilosInt_EsfDef_b0.Leave, TBHilosExt_Fluencia_c4.Leave, _
  TBHilosExt_Fluencia_c3.Leave, TBHilosExt_Fluencia_c2.Leave, TBHilosExt_Fluencia_c1.Leave, _
  TBHilosExt_Fluencia_c0.Leave, TBHilosExt_EsfDef_a4.Leave, TBHilosExt_EsfDef_a3.Leave, _
  TBHilosExt_EsfDef_a2.Leave, TBHilosExt_EsfDef_a1.Leave, TBHilosExt_EsfDef_a0.Leave, TBHilosInt_Fluencia_d4.Leave, _
  TBHilosInt_Fluencia_d3.Leave, TBHilosInt_Fluencia_d2.Leave, TBHilosInt_Fluencia_d1.Leave, _
  TBHilosInt_Fluencia_d0.Leave, TBTemperaturaReferencia.Leave

    ' Skipped while Cancel has focus so that clicking Cancel is not interrupted by the message.
    ' sender is late-bound, so every wired control must expose Text, Focus and SelectAll.
    If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
      MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
      sender.focus() : sender.selectAll()
    End If
  End Sub
#End Region

#Region "ComprobarErrores"
  Private Function ComprobarErrores() As Boolean
    Dim noDuplica As Boolean
    ' Starts True and is only ever set to False, so both fields are always checked and both labels
    ' get their message even when the first already fails.
    Dim valida As Boolean = True ' Tan pesimista como es posible

    ' Campo Nombre -Que no esté vacío cuando tiene que estarlo
    If String.IsNullOrEmpty(Trim(TBNombre.Text)) Then
      ' Messages are attached to the labels, not the boxes; every branch also sets or clears its
      ' label, so a corrected field loses its stale message.
      ControlErrores.SetError(LNombre, String.Format("El campo '{0}' ha de contener algún valor.", LNombre.Text))
      valida = False
    Else
      ' The duplicate check runs only for a non-blank name.
      noDuplica = VerificarDenominacionNODuplicada()
      If Not noDuplica Then
        ControlErrores.SetError(LNombre, "Ya existe un conductor con dicha denominación.")
        valida = False
      Else
        ControlErrores.SetError(LNombre, "")
      End If
    End If

    ' Campo Tipo -Que no esté vacío cuando tiene que estarlo
    If String.IsNullOrEmpty(Trim(TBTipo.Text)) Then
      ControlErrores.SetError(LTipo, String.Format("El campo '{0}' ha de contener algún valor.", LTipo.Text))
      valida = False
    Else
      ControlErrores.SetError(LTipo, "")
    End If

    Return valida
  End Function
#End Region

#Region "VerificarDenominacionNODuplicada"
  Private Function VerificarDenominacionNODuplicada() As Boolean
    Dim indice As Integer
    Dim denNODuplicada As Boolean = True

    indice = 0
    ' NOTA: Se obliga a realizar la validación cuando el formulario tiene una lista
    '       de denominaciones (listaDenominación no es Nothing) y cuando no se ha llamado
    '       al método desde "BCancelar_Click".
    If Not BCancelar.Focused AndAlso listaDenominacion IsNot Nothing Then
      ' Linear scan that stops at the first match; both sides are trimmed and compared ignoring
      ' case under the current culture, so ' la-180' matches 'LA-180 '.
      Do While denNODuplicada And indice < listaDenominacion.Count
        If String.Equals(Trim(listaDenominacion.Item(indice)), Trim(TBNombre.Text), StringComparison.CurrentCultureIgnoreCase) Then
          denNODuplicada = False
        Else
          indice += 1
        End If
      Loop
    End If

    Return denNODuplicada
  End Function
#End Region

#Region "BContinuar_Click"
  Private Sub BContinuar_Click(sender As System.Object, e As System.EventArgs) Handles BContinuar.Click
    ' Continue is visible only in read-only mode; assigning DialogResult closes the modal form and
    ' returns OK to the caller.
    DialogResult = Windows.Forms.DialogResult.OK
  End Sub
#End Region

#Region "VerificarCamposNulosYDenominacionDuplicada"
  ' Este método cambia de estado la habilitación del botón aceptar en función de si alguno de los
  ' campos visibles está contiene el valor adecuado.
  Private Sub VerificarCamposNulosYDenominacionDuplicada()
    ' Accept is enabled exactly when ComprobarErrores finds no blank name, blank type or duplicate
    ' name.
    If ComprobarErrores() Then
      BAceptar.Enabled = True
    Else
      BAceptar.Enabled = False
    End If
  End Sub
#End Region

#Region "TextBox_Changed"
  ' Evento disparado cuando cambia el valor de cualquiera de los campos de texto
  Private Sub TextBox_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Wired in Load only in editable mode; each keystroke in the name or type box reruns the whole
    ' check, including the list scan.
    VerificarCamposNulosYDenominacionDuplicada()
  End Sub
#End Region

#End Region

#Region "BGrafica_Click"
  ''' <summary>
  ''' Builds the four five-element coefficient arrays straight from the boxes and passes them, with
  ''' the name and section, to FGraficaCable_NL. The arrays are built in the order a, c, b, d but
  ''' passed as ah, bh, ch, dh. A non-numeric box makes CDbl throw, and the hidden interior boxes
  ''' are read as well.
  ''' </summary>
  Private Sub BGrafica_Click(sender As Object, e As System.EventArgs) Handles BGrafica.Click
    Dim ah, bh, ch, dh As Double()

    Dim aux As Double()
    aux = New Double() {CDbl(TBHilosExt_EsfDef_a0.Text), CDbl(TBHilosExt_EsfDef_a1.Text), CDbl(TBHilosExt_EsfDef_a2.Text), _
                        CDbl(TBHilosExt_EsfDef_a3.Text), CDbl(TBHilosExt_EsfDef_a4.Text)}
    ah = aux

    aux = New Double() {CDbl(TBHilosExt_Fluencia_c0.Text), CDbl(TBHilosExt_Fluencia_c1.Text), CDbl(TBHilosExt_Fluencia_c2.Text), _
                        CDbl(TBHilosExt_Fluencia_c3.Text), CDbl(TBHilosExt_Fluencia_c4.Text)}
    ch = aux

    aux = New Double() {CDbl(TBHilosInt_EsfDef_b0.Text), CDbl(TBHilosInt_EsfDef_b1.Text), CDbl(TBHilosInt_EsfDef_b2.Text), _
                        CDbl(TBHilosInt_EsfDef_b3.Text), CDbl(TBHilosInt_EsfDef_b4.Text)}
    bh = aux

    aux = New Double() {CDbl(TBHilosInt_Fluencia_d0.Text), CDbl(TBHilosInt_Fluencia_d1.Text), CDbl(TBHilosInt_Fluencia_d2.Text), _
                        CDbl(TBHilosInt_Fluencia_d3.Text), CDbl(TBHilosInt_Fluencia_d4.Text)}
    dh = aux

    FGraficaCable_NL.ShowDialog(TBNombre.Text, CDbl(TBSeccion.Text), ah, bh, ch, dh)
  End Sub

#End Region

#End Region

#Region "Relleno de campos"

  ''' <summary>
  ''' Applies esModoSoloLectura to every input and swaps the buttons: editable shows Accept and
  ''' Cancel, read-only shows only Continue. Each overload calls this before filling the boxes, so
  ''' the state is already set when Load runs.
  ''' </summary>
  Private Sub AsignarEnabledATextBox()
    Dim activo As Boolean = Not esModoSoloLectura
    ' Datos generales e Hilos Exteriores
    TBNombre.Enabled = activo
    TBTipo.Enabled = activo
    TBSeccion.Enabled = activo
    TBDiamExt.Enabled = activo
    TBPesoUnitario.Enabled = activo
    TBCargaRotura.Enabled = activo
    TBTemperaturaReferencia.Enabled = activo
    TBHiloExt_ModElast.Enabled = activo
    TBHiloExt_CoefDilTerm.Enabled = activo
    TBHilosExt_EsfDef_a0.Enabled = activo
    TBHilosExt_EsfDef_a1.Enabled = activo
    TBHilosExt_EsfDef_a2.Enabled = activo
    TBHilosExt_EsfDef_a3.Enabled = activo
    TBHilosExt_EsfDef_a4.Enabled = activo
    TBHilosExt_Fluencia_c0.Enabled = activo
    TBHilosExt_Fluencia_c1.Enabled = activo
    TBHilosExt_Fluencia_c2.Enabled = activo
    TBHilosExt_Fluencia_c3.Enabled = activo
    TBHilosExt_Fluencia_c4.Enabled = activo

    ' Hilos Interiores
    CBHilosIntExt_Diferentes.Enabled = activo
    TBHiloInt_ModElast.Enabled = activo
    TBHiloInt_CoefDilTerm.Enabled = activo
    TBHilosInt_EsfDef_b0.Enabled = activo
    TBHilosInt_EsfDef_b1.Enabled = activo
    TBHilosInt_EsfDef_b2.Enabled = activo
    TBHilosInt_EsfDef_b3.Enabled = activo
    TBHilosInt_EsfDef_b4.Enabled = activo
    TBHilosInt_Fluencia_d0.Enabled = activo
    TBHilosInt_Fluencia_d1.Enabled = activo
    TBHilosInt_Fluencia_d2.Enabled = activo
    TBHilosInt_Fluencia_d3.Enabled = activo
    TBHilosInt_Fluencia_d4.Enabled = activo

    If activo Then
      ' Visibiliza el botón aceptar del formulario y oculta el de continuar
      BContinuar.Visible = False
      BAceptar.Visible = True
      BCancelar.Visible = True
    Else
      ' Visibiliza el botón continuar del formulario y oculta los de aceptar y cancelar
      BContinuar.Visible = True
      BAceptar.Visible = False
      BCancelar.Visible = False
    End If

  End Sub

#Region "ResetearCampos"
  ''' <summary>
  ''' Numeric boxes get "0" rather than blank so that GetConductorNL and BGrafica_Click convert them
  ''' without throwing. Name and type are blank, which the check in Load flags, so Accept stays
  ''' disabled until both are typed.
  ''' </summary>
  Private Sub ResetearCampos()
    TBNombre.Text = ""
    TBTipo.Text = ""
    TBSeccion.Text = CStr(0)
    TBDiamExt.Text = CStr(0)
    TBPesoUnitario.Text = CStr(0)
    TBCargaRotura.Text = CStr(0)
    TBTemperaturaReferencia.Text = CStr(0)

    ' Hilos Exteriores
    TBHiloExt_ModElast.Text = CStr(0)
    TBHiloExt_CoefDilTerm.Text = CStr(0)
    TBHilosExt_EsfDef_a0.Text = CStr(0)
    TBHilosExt_EsfDef_a1.Text = CStr(0)
    TBHilosExt_EsfDef_a2.Text = CStr(0)
    TBHilosExt_EsfDef_a3.Text = CStr(0)
    TBHilosExt_EsfDef_a4.Text = CStr(0)
    TBHilosExt_Fluencia_c0.Text = CStr(0)
    TBHilosExt_Fluencia_c1.Text = CStr(0)
    TBHilosExt_Fluencia_c2.Text = CStr(0)
    TBHilosExt_Fluencia_c3.Text = CStr(0)
    TBHilosExt_Fluencia_c4.Text = CStr(0)

    ' Hilos Interiores
    CBHilosIntExt_Diferentes.Checked = True
    ' Visibility is set explicitly because the CheckedChanged handler is not attached until Load,
    ' so changing Checked here fires nothing.
    VisibilidadHilosInteriores(True)
    TBHiloInt_ModElast.Text = CStr(0)
    TBHiloInt_CoefDilTerm.Text = CStr(0)
    TBHilosInt_EsfDef_b0.Text = CStr(0)
    TBHilosInt_EsfDef_b1.Text = CStr(0)
    TBHilosInt_EsfDef_b2.Text = CStr(0)
    TBHilosInt_EsfDef_b3.Text = CStr(0)
    TBHilosInt_EsfDef_b4.Text = CStr(0)
    TBHilosInt_Fluencia_d0.Text = CStr(0)
    TBHilosInt_Fluencia_d1.Text = CStr(0)
    TBHilosInt_Fluencia_d2.Text = CStr(0)
    TBHilosInt_Fluencia_d3.Text = CStr(0)
    TBHilosInt_Fluencia_d4.Text = CStr(0)
  End Sub
#End Region

#Region "RellenarCampos"
  ''' <summary>
  ''' Column names come from MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL by position, 0 to 32, so
  ''' that array's order must match the box order here. A DBNull in any column makes CStr throw;
  ''' values are copied as stored.
  ''' </summary>
  Private Sub RellenarCampos(ByRef fila As DataRow)

    id = CLng(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(0)))
    TBNombre.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(1)))
    TBTipo.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(2)))
    TBSeccion.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(3)))
    TBDiamExt.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(4)))
    TBPesoUnitario.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(5)))
    TBCargaRotura.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(6)))
    TBTemperaturaReferencia.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(7)))

    ' Hilos Exteriores
    TBHiloExt_ModElast.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(8)))
    TBHiloExt_CoefDilTerm.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(9)))
    TBHilosExt_EsfDef_a0.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(10)))
    TBHilosExt_EsfDef_a1.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(11)))
    TBHilosExt_EsfDef_a2.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(12)))
    TBHilosExt_EsfDef_a3.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(13)))
    TBHilosExt_EsfDef_a4.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(14)))
    TBHilosExt_Fluencia_c0.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(15)))
    TBHilosExt_Fluencia_c1.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(16)))
    TBHilosExt_Fluencia_c2.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(17)))
    TBHilosExt_Fluencia_c3.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(18)))
    TBHilosExt_Fluencia_c4.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(19)))

    ' Hilos Interiores
    CBHilosIntExt_Diferentes.Checked = CBool(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(20)))
    ' Explicit for the same reason as in ResetearCampos: no CheckedChanged handler is attached
    ' yet.
    VisibilidadHilosInteriores(CBHilosIntExt_Diferentes.Checked)
    TBHiloInt_ModElast.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(21)))
    TBHiloInt_CoefDilTerm.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(22)))
    TBHilosInt_EsfDef_b0.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(23)))
    TBHilosInt_EsfDef_b1.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(24)))
    TBHilosInt_EsfDef_b2.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(25)))
    TBHilosInt_EsfDef_b3.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(26)))
    TBHilosInt_EsfDef_b4.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(27)))
    TBHilosInt_Fluencia_d0.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(28)))
    TBHilosInt_Fluencia_d1.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(29)))
    TBHilosInt_Fluencia_d2.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(30)))
    TBHilosInt_Fluencia_d3.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(31)))
    TBHilosInt_Fluencia_d4.Text = CStr(fila.Item(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(32)))
  End Sub
#End Region

#Region "RellenarCampos"
  ''' <summary>
  ''' Fills the boxes for the read-only overload; each coefficient getter must return at least five
  ''' elements.
  ''' </summary>
  Private Sub RellenarCampos(ByRef conductor As CConductorNL)

    id = conductor.GetId
    TBNombre.Text = conductor.GetNombre
    TBTipo.Text = conductor.GetTipo
    TBSeccion.Text = CStr(conductor.GetSeccion)
    TBDiamExt.Text = CStr(conductor.GetDiametroExterior)
    TBPesoUnitario.Text = CStr(conductor.GetPesoUnitario)
    TBCargaRotura.Text = CStr(conductor.GetCargaDeRotura)
    TBTemperaturaReferencia.Text = CStr(conductor.GetTemperaturaReferencia)

    ' Hilos Exteriores
    TBHiloExt_ModElast.Text = CStr(conductor.GetHilosExt_ModuloElast)
    ' The thermal coefficient is shown multiplied by one million, so a value around 1E-05 appears
    ' as a number around 10.
    TBHiloExt_CoefDilTerm.Text = CStr(conductor.GetHilosExt_CoefDilTerm * 1000000)
    TBHilosExt_EsfDef_a0.Text = CStr(conductor.GetHilosExt_EsfDef_A()(0))
    TBHilosExt_EsfDef_a1.Text = CStr(conductor.GetHilosExt_EsfDef_A()(1))
    TBHilosExt_EsfDef_a2.Text = CStr(conductor.GetHilosExt_EsfDef_A()(2))
    TBHilosExt_EsfDef_a3.Text = CStr(conductor.GetHilosExt_EsfDef_A()(3))
    TBHilosExt_EsfDef_a4.Text = CStr(conductor.GetHilosExt_EsfDef_A()(4))
    TBHilosExt_Fluencia_c0.Text = CStr(conductor.GetHilosExt_Fluencia_C()(0))
    TBHilosExt_Fluencia_c1.Text = CStr(conductor.GetHilosExt_Fluencia_C()(1))
    TBHilosExt_Fluencia_c2.Text = CStr(conductor.GetHilosExt_Fluencia_C()(2))
    TBHilosExt_Fluencia_c3.Text = CStr(conductor.GetHilosExt_Fluencia_C()(3))
    TBHilosExt_Fluencia_c4.Text = CStr(conductor.GetHilosExt_Fluencia_C()(4))

    ' Hilos Interiores
    CBHilosIntExt_Diferentes.Checked = conductor.GetHilos_Int_Ext_Diferentes
    ' Explicit because the CheckedChanged handler is never attached in read-only mode.
    VisibilidadHilosInteriores(conductor.GetHilos_Int_Ext_Diferentes)
    TBHiloInt_ModElast.Text = CStr(conductor.GetHilosInt_ModuloElast)
    TBHiloInt_CoefDilTerm.Text = CStr(conductor.GetHilosInt_CoefDilTerm * 1000000)
    TBHilosInt_EsfDef_b0.Text = CStr(conductor.GetHilosInt_EsfDef_B()(0))
    TBHilosInt_EsfDef_b1.Text = CStr(conductor.GetHilosInt_EsfDef_B()(1))
    TBHilosInt_EsfDef_b2.Text = CStr(conductor.GetHilosInt_EsfDef_B()(2))
    TBHilosInt_EsfDef_b3.Text = CStr(conductor.GetHilosInt_EsfDef_B()(3))
    TBHilosInt_EsfDef_b4.Text = CStr(conductor.GetHilosInt_EsfDef_B()(4))
    TBHilosInt_Fluencia_d0.Text = CStr(conductor.GetHilosInt_Fluencia_D()(0))
    TBHilosInt_Fluencia_d1.Text = CStr(conductor.GetHilosInt_Fluencia_D()(1))
    TBHilosInt_Fluencia_d2.Text = CStr(conductor.GetHilosInt_Fluencia_D()(2))
    TBHilosInt_Fluencia_d3.Text = CStr(conductor.GetHilosInt_Fluencia_D()(3))
    TBHilosInt_Fluencia_d4.Text = CStr(conductor.GetHilosInt_Fluencia_D()(4))
  End Sub
#End Region

#End Region


#Region "FEditarConductorNL_Load"
  Private Sub FEditarConductorNL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Load fires again on every later ShowDialog of this instance, so the flag keeps
    ' EscalarFormulario from scaling the form a second time.
    If esPrimeraVez Then
      MFuncionesGenericas.EscalarFormulario(Me)
      esPrimeraVez = False
    End If

    ' Handlers are attached here, after the overload has filled the boxes, so filling never
    ' triggered validation; the closing check that follows sets Accept's state for the filled or
    ' reset values.
    If Not esModoSoloLectura Then
      TBNombre.Select()

      ' Genera un evento si los hilos interiores y exteriores del conductor no son iguales
      AddHandler CBHilosIntExt_Diferentes.CheckedChanged, AddressOf CBHilosIntExt_Diferentes_CheckedChanged
      ' Genera un evento para comprobar si algún campo es nulo
      AddHandler TBNombre.TextChanged, AddressOf TextBox_Changed
      AddHandler TBTipo.TextChanged, AddressOf TextBox_Changed
      AddHandler TBNombre.TextChanged, AddressOf TextBox_Changed

      ' Comprobación sobre los campos obligatorios
      VerificarCamposNulosYDenominacionDuplicada()
    End If

  End Sub
#End Region


End Class
