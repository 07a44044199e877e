''' <summary>
''' Lets the user pick a country for the distance-calculation object passed to ShowDialog.
''' ShowDialog stores that object, preselects the matching radio button through Cargar, and then
''' shows the form modally. Pressing accept writes the checked country back through SetIdPais in
''' Guardar and returns OK.
''' </summary>
Public Class FCalculosDistancias_NL

   ''' <summary>
   ''' Keeps the scaling in the Load handler to the first load, so showing the same instance again
   ''' does not scale it twice.
   ''' </summary>
   Private esPrimeraVez As Boolean = True
   Private calculosDistanciasNL As MClases_Genericas_NL.CCalculoDistanciasNL

   Public Sub New()

      ' This call is required by the designer.
      InitializeComponent()

      ' Double-buffered user painting reduces flicker when the form is drawn.
      Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
      Me.SetStyle(ControlStyles.UserPaint, True)

      ' Add any initialization after the InitializeComponent() call.

   End Sub

   Public Overloads Function ShowDialog(ByRef calculosDistanciasNL As MClases_Genericas_NL.CCalculoDistanciasNL) As System.Windows.Forms.DialogResult
      ' The field must be set before Cargar runs, since both Cargar and Guardar read it.
      Me.calculosDistanciasNL = calculosDistanciasNL
      Me.Cargar()
      Return MyBase.ShowDialog()
   End Function

   'ESCALA EL FORMULARIO
   '****************************************************************************************************************************
   Private Sub FClimas_NL_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
      If (esPrimeraVez) Then
         MFuncionesGenericas.EscalarFormulario(Me)
         esPrimeraVez = False
      End If
   End Sub

   Private Sub Cargar()
      ' Any id not listed falls to the Spain button, matching the Else branch in Guardar.
      Select Case calculosDistanciasNL.GetIdPais()
         Case MClases_Genericas_NL.EIdPais.Chile
            Me.RBChile.Checked = True
         Case MClases_Genericas_NL.EIdPais.Peru
            Me.RBPeru.Checked = True
         Case MClases_Genericas_NL.EIdPais.Mejico
            Me.RBMejico.Checked = True
         Case MClases_Genericas_NL.EIdPais.Colombia
            Me.RBColombia.Checked = True
         Case MClases_Genericas_NL.EIdPais.Guatemala
            Me.RBGuatemala.Checked = True
         Case Else
            Me.RBEspania.Checked = True
      End Select
   End Sub

   Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' Fades out on every close, whether accepted or cancelled.
      MFuncionesGenericas.FormFade(Me, "out")
   End Sub

   Private Sub Guardar()
      ' With no button checked, Spain is stored.
      If RBPeru.Checked Then : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Peru)
      ElseIf RBChile.Checked Then : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Chile)
      ElseIf RBMejico.Checked Then : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Mejico)
      ElseIf RBColombia.Checked Then : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Colombia)
      ElseIf RBGuatemala.Checked Then : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Guatemala)
      Else : calculosDistanciasNL.SetIdPais(MClases_Genericas_NL.EIdPais.Espania)
      End If
   End Sub

   ''' <summary>
   ''' The country is saved only here, so closing any other way leaves the object unchanged.
   ''' </summary>
   Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
      Guardar()
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
   End Sub

End Class
