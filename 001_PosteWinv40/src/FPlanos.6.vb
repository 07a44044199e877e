Option Compare Text

Partial Public Class FPlanos

    Private Coordenada_X_REAL_Planos, Coordenada_Z_REAL_Planos, Coordenada_X_Real_Planta As Double
    Private posNodoPorIDGUIPosicion, posNodoIDVecad As Double

    ''' <summary>
    ''' After a resize both views show again the horizontal extent they showed before it.
    ''' </summary>
    Private Sub FPlanos_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If leftViewPerfil <> rightViewPerfil Then PerfilGUI.ViewRect(leftViewPerfil, ZCentradoViewPerfil, rightViewPerfil, ZCentradoViewPerfil)
        If leftViewPlanta <> rightViewPlanta Then PlantaGUI.ViewRect(leftViewPlanta, YCentradoViewPlanta, rightViewPlanta, YCentradoViewPlanta)
    End Sub

    ''' <summary>
    ''' The drawing tools follow the window: disabled while the main window keeps it disabled.
    ''' </summary>
    Private Sub FPlanos_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
        HabilitarONOBarraHerramientas(Me.Enabled)
    End Sub

    Private Sub BSnapToMidPoint_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToMidPoint.Click
        planoSeleccionado.Execute(403)
    End Sub

    Private Sub BSnapToCenter_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToCenter.Click
        planoSeleccionado.Execute(404)
    End Sub

    Private Sub BSnapToNearest_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToNearest.Click
        planoSeleccionado.Execute(405)
    End Sub

    Private Sub BSnapToIntersection_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToIntersection.Click
        planoSeleccionado.Execute(406)
    End Sub

    Private Sub BSnapToPerpendicular_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToPerpendicular.Click
        planoSeleccionado.Execute(407)
    End Sub

    Private Sub BSnapToTangent_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToTangent.Click
        planoSeleccionado.Execute(408)
    End Sub

    Private Sub BSnapToNone_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToNone.Click
        planoSeleccionado.Execute(410)
    End Sub

    ''' <summary>
    ''' Loads the route accepted in the GIS window: the profile points, the crossings and the plan
    ''' route, then the poles at both ends and at every change of direction, and shows them as
    ''' CargarPlanoAIPP does for an imported drawing. The GIS layers and the project data are kept.
    ''' </summary>
    Public Sub CargarPlanoSIG()
        MConfiguracionEjecutable.General.Resetear(True)
        Perfil.ActualizarTrazadoPerfilTrasCargarPlanoSIG(FSIG.GetListaPuntosPerfil())
        MConfiguracionEjecutable.General.SetListadoCruzamientos(FSIG.GetListaCruzamiemtos())
        Planta.ActualizarTrazadoPlantaTrasCargarPlanoSIG(FSIG.GetListaPuntosPlanta())
        Perfil.CrearApoyosTrasCargarPlanoSIG()
        MConfiguracionEjecutable.General.SetModoEntradaDatos(MClases_Genericas.EModoEntradaDatos.MODO_SIG)
        Planta.Redibujar()
        Perfil.ReDibujar(True)
        SincronizarPlanos(0, True)
        capturaEscalaMinima = True
        HabilitarONOBarraHerramientas(True)
        CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
    End Sub

    ''' <summary>
    ''' The panels behind the active-view marks take the drawings' background: blue while the
    ''' drawings can be edited, slate grey while the main window keeps them disabled.
    ''' </summary>
    Public Sub ColorFondoPanelesImagenesActivo(ByVal habil As Boolean)
        Dim colorFondo As Color = If(habil, Color.FromArgb(155, 155, 235), Color.FromArgb(119, 136, 153))
        PanelImagenActivoPlanta.BackColor = colorFondo
        PanelImagenActivoPerfil.BackColor = colorFondo
    End Sub

End Class
