' Shows a 3D view of terrain built from the configured grids, with a main viewer and a smaller
' picture-in-picture viewer that always get the same TIN and image. On Shown the form merges the
' grids in opcionesConfiguracion into one temporary ASCII grid, builds a TIN from it, registers
' the TIN in m_allTins and loads it into both viewers through AutoLoad and AbrirTin. ShowDialog
' must supply the options before Shown runs, and Load initializes the viewers before either step.
' The toolbar and the picture-in-picture menu change viewer modes, and SetupButtons and
' ActualizarModosMenus then copy the viewer state back into the pushed buttons and checked menu
' items. Progress comes through the ICallback implementation during TIN creation.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.Collections
Imports System.ComponentModel
Imports AxTKTINVUCLib
Imports TKTINVUCLib
Imports MapWinGIS


''' <summary>
''' Implementing ICallback lets the form be passed as the callback to Tin.CreateNew, so the
''' library's progress reports go to the status bar.
''' </summary>
Public Class F3DVisorSIG
    Implements ICallback

    ''' <summary>
    ''' Holds the TIN that AbrirTin opens from a file; TINs built in memory are taken from the list
    ''' entry instead.
    ''' </summary>
    Dim m_pTin As Tin
    ''' <summary>
    ''' Holds the image that AbrirTin opens from a file when the active entry names an image file.
    ''' </summary>
    Dim m_pImg As MapWinGIS.Image
    ''' <summary>
    ''' Passed as the image of the TIN built in F3D_Shown; AbrirTin gives it to both viewers because
    ''' it is not Nothing.
    ''' </summary>
    Dim m_Img As New ImageClass
    Dim m_Img2 As New ImageClass

    Dim m_allFeatures As New ArrayList
    ''' <summary>
    ''' Each element is a TinInfo; public indexes into this list are 1-based, so index 1 is element
    ''' 0.
    ''' </summary>
    Dim m_allTins As New ArrayList
    ''' <summary>
    ''' Between calls this is the 1-based position of the loaded TIN, or 0 when none is loaded;
    ''' AbrirTin turns it into a 0-based index while it works and adds 1 back at the end.
    ''' </summary>
    Dim m_activeTin As Integer

    ''' <summary>
    ''' Supplies the grids and the TIN-building parameters; F3D_Shown reads it, so it must be set by
    ''' ShowDialog before the form is shown.
    ''' </summary>
    Public opcionesConfiguracion As MClases_Genericas.TinOpcionesConfiguracion
    ''' <summary>
    ''' Makes the form scaling in F3D_Load run once per instance, even if Load fires again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' Double buffering with user painting keeps the form from flickering while the viewers
        ' redraw.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Keeps a reference to the options and then opens the form modally, so the options are set
    ''' before Load and Shown fire.
    ''' </summary>
    Public Function ShowDialog(ByRef opcionesConfiguracion As MClases_Genericas.TinOpcionesConfiguracion) As System.Windows.Forms.DialogResult
        Me.opcionesConfiguracion = opcionesConfiguracion
        Return MyBase.ShowDialog()
    End Function

    'Eventos usados---------------------------------------------------------------------------------------

    Private Sub F3D_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Paints the form before the slow grid merge and TIN build start, so the window is not
        ' blank while they run.
        Me.Update()
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        VaciarTINs()
        Dim grid As Grid
        ' Because pBand is -1, the third GridMerge argument (pBand <> 0) is always True.
        Dim pBand As Integer = -1
        ActualizarProgreso(0, MMensajes.PASOS_VISOR_3D(0), True)

        ' Merges all configured grids into one file in the temp folder; the .asc extension,
        ' together with GridFileType.UseExtension, makes the result an ASCII grid.
        grid = DirectCast(New UtilsClass(), IUtils).GridMerge(opcionesConfiguracion.grids,
                                                                 IO.Path.GetTempPath + "3DTin_ptw.asc",
                                                                 pBand <> 0,
                                                                 GridFileType.UseExtension,
                                                                 Nothing)

        ' This local variable hides the field of the same name inside the handler, so the field
        ' keeps the value VaciarTINs gave it.
        Dim m_pTin As Tin = CrearTIN(grid)
        ' The grid is closed only after CrearTIN, because CreateNew reads from it.
        If grid IsNot Nothing Then
            grid.Close()
        End If
        ' When the TIN cannot be built, nothing is added or loaded and the viewers stay empty; the
        ' progress bar is still cleared below.
        If (Not (m_pTin Is Nothing)) Then
            ActualizarProgreso(100, MMensajes.PASOS_VISOR_3D(1), True)
            ' AnadirTin returns the new entry's 1-based position, which here is 1 because
            ' VaciarTINs emptied the list, and AutoLoad then shows that entry.
            Me.AutoLoad(AnadirTin(m_pTin, m_Img, "TIN"))
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        LimpiarProgreso()
    End Sub
    Private Function CrearTIN(ByRef grid As Grid) As Tin
        Dim nuevoTin As Tin = Nothing
        nuevoTin = New Tin
        ' With modoAngulo True the split uses AngleDeviation with angulo as its parameter;
        ' otherwise it uses InscribedRadius with radioInscrito. Passing Me sends progress to
        ' Progress. A False result makes the function return Nothing.
        If Not nuevoTin.CreateNew(grid,
                          opcionesConfiguracion.desviacion,
                          If(opcionesConfiguracion.modoAngulo, SplitMethod.AngleDeviation, SplitMethod.InscribedRadius),
                          If(opcionesConfiguracion.modoAngulo, opcionesConfiguracion.angulo, opcionesConfiguracion.radioInscrito),
                          opcionesConfiguracion.mallaRejiillaInicial,
                          opcionesConfiguracion.numTriangulos, Me) Then
            nuevoTin = Nothing
        End If
        Return nuevoTin
    End Function
    Private Sub LimpiarProgreso()
        LProgreso.Text = ""
        PorcentajeOperacion.Value = 0
    End Sub

    Sub [Error](ByVal KeyOfSender As String, ByVal ErrorMsg As String) Implements MapWinGIS.ICallback.Error

    End Sub

    ''' <summary>
    ''' Library progress can go above 100, and a ProgressBar would reject that value, so it is
    ''' capped first; for example 120 is shown as 100.
    ''' </summary>
    Sub Progress(ByVal KeyOfSender As String, ByVal Percent As Integer, ByVal Message As String) Implements MapWinGIS.ICallback.Progress
        If Percent > 100 Then
            Percent = 100
        End If
        ' Library messages only move the bar and do not replace the step text in LProgreso.
        ActualizarProgreso(Percent, Message, False)
    End Sub

    ''' <summary>
    ''' Only messages from this form (esMensajeNuestro True) change the label; the bar always moves,
    ''' and refreshing the status bar repaints it during long blocking work.
    ''' </summary>
    Private Sub ActualizarProgreso(ByVal Percent As Integer, ByVal Message As String, ByVal esMensajeNuestro As Boolean)
        If esMensajeNuestro Then
            LProgreso.Text = Message
        End If
        PorcentajeOperacion.Value = Percent
        BarraEstado.Refresh()
    End Sub

    ''' <summary>
    ''' Runs from Load, before Shown builds the TIN; any exception is swallowed, so the form still
    ''' opens if the viewers fail to initialize.
    ''' </summary>
    Private Sub InicializarComponentes()

        Try
            'initialize viewers

            tinVisorPequenio.Initialize()
            tinVisor.Initialize()

            ' Both viewers start in blimp mode; ActualizarModosMenus then shows the
            ' picture-in-picture panel and checks the blimp menu item to match the small viewer.
            tinVisorPequenio.ViewMode = tkViewMode.vmBlimp
            tinVisor.ViewMode = tkViewMode.vmBlimp

            ActualizarModosMenus()

            tinVisor.Fog = False
            tinVisorPequenio.Fog = False

            m_activeTin = 0

            ' Setup buttons
            SetupButtons()

        Catch ex As Exception
            ' Error with the Super Viewer Add-In
        End Try

    End Sub

    ''' <summary>
    ''' Uninitializes both viewers and then walks the stored entries; any exception is swallowed so
    ''' that Dispose can carry on.
    ''' </summary>
    Private Sub CerrarComponentes()

        Try

            tinVisor.Uninitialize()
            tinVisorPequenio.Uninitialize()

            Dim i As Integer

            ' Liberar TINs
            For i = 0 To m_allTins.Count - 1
                If (m_allTins(i).ti_tin IsNot Nothing) Then
                    m_allTins(i).ti_tin = Nothing
                End If
                If (m_allTins(i).ti_img IsNot Nothing) Then
                    m_allTins(i).ti_img = Nothing
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    'Acciones------------------------------------------------------------------------------

    Sub AutoLoad(ByVal Index As Integer)
        ' Index must be the 1-based position returned by AnadirTin; SetupButtons syncs the toolbar
        ' before AbrirTin loads the entry.
        m_activeTin = Index
        SetupButtons()        'disable everyting

        AbrirTin()

    End Sub

    '------------------------------------------------------------
    ' Controls in the Toolbar
    '------------------------------------------------------------
    Private Sub BarraHerramientas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles BarraHerramientas.ButtonClick

        ' Get tag of the button to see what to do
        Select Case e.Button.Tag

            ' Views cases
            Case "super" : tinVisor.ViewMode = tkViewMode.vmSuper
            Case "participator" : tinVisor.ViewMode = tkViewMode.vmParticipator
            Case "blimp" : tinVisor.ViewMode = tkViewMode.vmBlimp
            ' Each click steps the small viewer through super, participator, blimp and then none;
            ' vmNone hides the panel through ActualizarModosMenus, and a hidden panel starts the
            ' cycle again at super.
            Case "picinpic"

                ' Change view for picture of small viewer
                If panelPicInPic.Visible = False Then
                    tinVisorPequenio.ViewMode = tkViewMode.vmSuper
                    ActualizarModosMenus()
                ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmSuper Then
                    tinVisorPequenio.ViewMode = tkViewMode.vmParticipator
                    ActualizarModosMenus()
                ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmParticipator Then
                    tinVisorPequenio.ViewMode = tkViewMode.vmBlimp
                    ActualizarModosMenus()
                ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmBlimp Then
                    tinVisorPequenio.ViewMode = tkViewMode.vmNone
                    ActualizarModosMenus()
                End If

                ' CursorMode cases
            Case "rotar"
                ' The cursor mode is set on both viewers so that rotating, panning and zooming
                ' work the same in each.
                tinVisor.CursorMode = CursorMode.SuperRotate           'all the viewers
                tinVisorPequenio.CursorMode = CursorMode.SuperRotate  'all the viewers in add-in make all the same settings
            Case "pan"
                tinVisor.CursorMode = CursorMode.Pan                  'all the viewers
                tinVisorPequenio.CursorMode = CursorMode.Pan
            Case "zoomin"
                tinVisor.CursorMode = CursorMode.ZoomIn               'all the viewers in add-in make all the same settings
                tinVisorPequenio.CursorMode = CursorMode.ZoomIn
            Case "zoomout"
                tinVisor.CursorMode = CursorMode.ZoomOut              'all the viewers in add-in make all the same settings
                tinVisorPequenio.CursorMode = CursorMode.ZoomOut

                ' Toggle cases
            Case "token"
                ' The main viewer's new state is copied to the small one, so the two never differ.
                tinVisor.DrawToken = Not tinVisor.DrawToken
                tinVisorPequenio.DrawToken = tinVisor.DrawToken
            Case "compass"
                tinVisor.DrawCompass = Not tinVisor.DrawCompass
                tinVisorPequenio.DrawCompass = tinVisor.DrawCompass

                ' File cases
            Case "guardar"
                ' Nothing is saved unless the user confirms the dialog; the main viewer's snapshot
                ' is turned into a System.Drawing image through its Picture property and written
                ' to the chosen path.
                Dim f As New SaveFileDialog
                Dim img As MapWinGIS.Image
                Dim bmp As System.Drawing.Image

                f.FileName = ""
                f.Title = "Selecccionar una imagen"
                f.Filter = "Archivo (*.bmp)|*.bmp"
                If f.ShowDialog(CType(Me, Global.System.Windows.Forms.IWin32Window)) = Windows.Forms.DialogResult.OK Then
                    img = CType(tinVisor.SnapShot(), MapWinGIS.Image)
                    bmp = CType(img, MapWinGIS.IImage).Picture
                    bmp.Save(f.FileName)
                End If

        End Select

        ' Runs after every button, so the pushed states follow the viewer's real modes rather than
        ' the click alone.
        SetupButtons()

    End Sub

    ''' <summary>
    ''' Copies the main viewer's view mode, cursor mode and toggles into the pushed state of the
    ''' toolbar buttons; a mode not listed leaves every button in its group unpushed. Every tag used
    ''' must exist on the toolbar, because ToolBarButton returns Nothing for an unknown tag.
    ''' </summary>
    Private Sub SetupButtons()

        'Check for toggle status cases views

        If tinVisor.ViewMode = tkViewMode.vmSuper Then
            ToolBarButton("super").Pushed = True
            ToolBarButton("participator").Pushed = False
            ToolBarButton("blimp").Pushed = False
        ElseIf tinVisor.ViewMode = tkViewMode.vmBlimp Then
            ToolBarButton("super").Pushed = False
            ToolBarButton("participator").Pushed = False
            ToolBarButton("blimp").Pushed = True
        ElseIf tinVisor.ViewMode = tkViewMode.vmParticipator Then
            ToolBarButton("super").Pushed = False
            ToolBarButton("participator").Pushed = True
            ToolBarButton("blimp").Pushed = False
        Else
            ToolBarButton("super").Pushed = False
            ToolBarButton("participator").Pushed = False
            ToolBarButton("blimp").Pushed = False
        End If

        ' Check for toggle status cases cursor
        If tinVisor.CursorMode = CursorMode.SuperRotate Then
            ToolBarButton("rotar").Pushed = True
            ToolBarButton("pan").Pushed = False
            ToolBarButton("zoomin").Pushed = False
            ToolBarButton("zoomout").Pushed = False
        ElseIf tinVisor.CursorMode = CursorMode.Pan Then
            ToolBarButton("rotar").Pushed = False
            ToolBarButton("pan").Pushed = True
            ToolBarButton("zoomin").Pushed = False
            ToolBarButton("zoomout").Pushed = False
        ElseIf tinVisor.CursorMode = CursorMode.ZoomIn Then
            ToolBarButton("rotar").Pushed = False
            ToolBarButton("pan").Pushed = False
            ToolBarButton("zoomin").Pushed = True
            ToolBarButton("zoomout").Pushed = False
        ElseIf tinVisor.CursorMode = CursorMode.ZoomOut Then
            ToolBarButton("rotar").Pushed = False
            ToolBarButton("pan").Pushed = False
            ToolBarButton("zoomin").Pushed = False
            ToolBarButton("zoomout").Pushed = True
        Else
            ToolBarButton("rotar").Pushed = False
            ToolBarButton("pan").Pushed = False
            ToolBarButton("zoomin").Pushed = False
            ToolBarButton("zoomout").Pushed = False
        End If

        ' Toggle buttons
        If tinVisor.DrawToken Then
            ToolBarButton("token").Pushed = True
        Else
            ToolBarButton("token").Pushed = False
        End If

        If tinVisor.DrawCompass Then
            ToolBarButton("compass").Pushed = True
        Else
            ToolBarButton("compass").Pushed = False
        End If

        ' Update toolbar object
        BarraHerramientas.Refresh()

    End Sub

    '------------------------------------------------------------
    ' Public Subs
    '------------------------------------------------------------
    Public Function AnadirTin(ByVal Tin As Object, ByVal img As Object, ByVal ListName As String) As Integer
        ' All four overloads add one entry holding either an in-memory object or a file name for
        ' the TIN and for the image. They return the new 1-based position, or 0 if adding fails.
        ' Nothing is loaded into the viewers here.
        Dim newTin As TinInfo

        Try

            If (Not (Len(ListName) > 0)) Then
                ' An empty name becomes "Tin" plus the count before adding; with two entries
                ' already stored, the name is "Tin2".
                ListName = "Tin" & m_allTins.Count
            End If

            newTin.ti_tin = Tin
            newTin.ti_tinfname = ""
            newTin.ti_img = img
            newTin.ti_imgfname = ""
            newTin.ti_listname = ListName

            m_allTins.Add(newTin)
            ' After Add, Count is the position of the new entry counting from 1, which AutoLoad,
            ' Tin, Image and RemoveTin expect.
            Return m_allTins.Count

        Catch ex As Exception
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Stores only the TIN file name, so AbrirTin opens the file from disk when this entry becomes
    ''' active.
    ''' </summary>
    Public Function AnadirTin(ByVal TinFname As String, ByVal img As Object, ByVal ListName As String) As Integer
        Dim newTin As TinInfo

        Try

            If (Not (Len(ListName) > 0)) Then
                ListName = "Tin" & m_allTins.Count
            End If

            newTin = New TinInfo
            newTin.ti_tinfname = TinFname
            newTin.ti_img = img
            newTin.ti_imgfname = ""
            newTin.ti_listname = ListName

            m_allTins.Add(newTin)
            Return m_allTins.Count

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Stores an in-memory TIN together with an image file name that AbrirTin opens when it loads
    ''' the entry.
    ''' </summary>
    Public Function AnadirTin(ByVal Tin As Tin, ByVal ImgFname As String, ByVal ListName As String) As Integer
        Dim newTin As TinInfo

        Try

            If (Not (Len(ListName) > 0)) Then
                ListName = "Tin" & m_allTins.Count
            End If

            newTin.ti_tin = Tin
            newTin.ti_tinfname = ""
            newTin.ti_img = Nothing
            newTin.ti_imgfname = ImgFname
            newTin.ti_listname = ListName

            m_allTins.Add(newTin)
            Return m_allTins.Count

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Both the TIN and the image are stored as file names and opened only when AbrirTin loads the
    ''' entry.
    ''' </summary>
    Public Function AnadirTin(ByVal TinFname As String, ByVal ImgFname As String, ByVal ListName As String) As Integer
        Dim newTin As TinInfo

        Try

            If (Not (Len(ListName) > 0)) Then
                ListName = "Tin" & m_allTins.Count
            End If

            newTin.ti_tin = Nothing
            newTin.ti_tinfname = TinFname
            newTin.ti_img = Nothing
            newTin.ti_imgfname = ImgFname
            newTin.ti_listname = ListName

            m_allTins.Add(newTin)
            Return m_allTins.Count

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Loads the entry at m_activeTin into both viewers, builds them, resets the view and cursor
    ''' modes, enables the toolbar and resets the elevation scale. Any exception is shown in a
    ''' message box.
    ''' </summary>
    Private Sub AbrirTin()
        Try

            ' Check all items are deleted then 
            ' set all buttons
            If m_allTins.Count = 0 Then
                SetupButtons()
                Return
            End If

            ' Reload current Tin
            If m_activeTin <= m_allTins.Count Then
                ' The stored 1-based position becomes 0-based for the lookups below; for example,
                ' after AutoLoad(1) the value becomes 0 and element 0 is read.
                m_activeTin = m_activeTin - 1
            End If

            ' Assign a new tin and build it
            ' If TIN is stored in disk use it
            Dim pInfo As TinInfo = m_allTins.Item(m_activeTin)
            ' A non-empty file name takes priority over an in-memory TIN; the opened TIN is kept
            ' in m_pTin.
            If (Len(pInfo.ti_tinfname) > 0) Then
                m_pTin = New Tin
                m_pTin.Open(CType(m_allTins.Item(m_activeTin), TinInfo).ti_tinfname, Nothing)
                tinVisor.Tin = m_pTin
                tinVisorPequenio.Tin = m_pTin
            Else
                tinVisor.Tin = CType(m_allTins.Item(m_activeTin), TinInfo).ti_tin
                tinVisorPequenio.Tin = CType(m_allTins.Item(m_activeTin), TinInfo).ti_tin
            End If

            ' Assign a new image and built it
            ' If image is stored in disk use it
            If (Len(CType(m_allTins.Item(m_activeTin), TinInfo).ti_imgfname) > 0) Then
                ' An image file name likewise takes priority; with neither a file nor an object,
                ' the viewers keep whatever image they already had.
                m_pImg = New MapWinGIS.Image
                m_pImg.Open(CType(m_allTins.Item(m_activeTin), TinInfo).ti_imgfname, ImageType.USE_FILE_EXTENSION, False, Nothing)
                tinVisor.Image = m_pImg
                tinVisorPequenio.Image = m_pImg
            Else
                If Not (CType(m_allTins.Item(m_activeTin), TinInfo).ti_img Is Nothing) Then
                    tinVisor.Image = m_allTins.Item(m_activeTin).ti_img
                    tinVisorPequenio.Image = m_allTins.Item(m_activeTin).ti_img
                End If
            End If

            ' Viewer ready to built with data
            tinVisor.Build()
            tinVisorPequenio.Build()

            ' Assign default settings for the Tin otherwise it preserver las ones the user sets before
            tinVisor.ViewMode = tkViewMode.vmSuper
            ' Building again leaves the viewers in the user's earlier modes, so the defaults are
            ' set after Build: super view and rotation for the main viewer, and rotation with a
            ' centered blimp for the small one.
            tinVisor.CursorMode = CursorMode.SuperRotate
            tinVisorPequenio.CursorMode = CursorMode.SuperRotate
            tinVisorPequenio.CenterBlimp = True
            ActualizarModosMenus()

            ' Enable all buttons
            ToolBarButton("super").Enabled = True
            ToolBarButton("participator").Enabled = True
            ToolBarButton("blimp").Enabled = True
            ToolBarButton("picinpic").Enabled = True
            ToolBarButton("rotar").Enabled = True
            ToolBarButton("pan").Enabled = True
            ToolBarButton("zoomin").Enabled = True
            ToolBarButton("zoomout").Enabled = True
            ToolBarButton("compass").Enabled = True
            ToolBarButton("token").Enabled = True
            ToolBarButton("guardar").Enabled = True

            ' Setup toolbar buttons and bver scale
            ElevationScale.Value = 10
            ' The label matches the slider value of 10, which ElevationScale_Scroll maps to a
            ' scale of 1.
            LEscalaElevacion.Text = "1:1"
            SetupButtons()

            LimpiarProgreso()

            ' Increment active tin
            m_activeTin = m_activeTin + 1

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Drops the form's own TIN and image references, rebuilds both viewers, empties the list and
    ''' resets the active position to 0; errors are ignored.
    ''' </summary>
    Public Sub VaciarTINs()
        Try

            m_pTin = Nothing
            m_pImg = Nothing

            tinVisor.Build()
            tinVisorPequenio.Build()

            While m_allTins.Count <> 0
                m_allTins.RemoveAt(0)
            End While

            ' Reset Active Tin
            m_activeTin = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number of stored entries as an Object.
    ''' </summary>
    Public ReadOnly Property NumberTins() As Object
        Get
            Return m_allTins.Count
        End Get
    End Property

    ''' <summary>
    ''' Index is 1-based; 1 returns the TIN object of element 0, and 0 or any value above the count
    ''' returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property Tin(ByVal Index As Long) As Object
        Get
            If Index > 0& And Index <= m_allTins.Count Then
                Return m_allTins.Item(Index - 1).ti_tin
            Else
                Tin = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Works like Tin but returns the stored image object; entries added with only an image file
    ''' name give Nothing here.
    ''' </summary>
    Public ReadOnly Property Image(ByVal Index As Integer) As Object
        Get
            If Index > 0 And Index <= m_allTins.Count Then
                Return m_allTins.Item(Index - 1).ti_img
            Else
                Image = Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Index is 1-based, and out-of-range values are ignored; removing an entry shifts every later
    ''' entry down by one position.
    ''' </summary>
    Public Sub RemoveTin(ByVal Index As Integer)
        If (Index > 0 And Index <= m_allTins.Count) Then
            ' Remove the item 
            m_allTins.RemoveAt(Index - 1)

            ' Remove the active tin 
            If Index = m_activeTin Then
                ' When the loaded entry is removed, the first remaining entry is loaded instead;
                ' with an empty list, AbrirTin only refreshes the buttons.
                m_activeTin = If(m_allTins.Count > 0, 1, 0)
                AbrirTin()
            End If

        End If
    End Sub
    'Feature---------------------------------------------------------------------

    Public Function AddFeature(ByVal TinIndex As Long, ByVal Feature As Object, ByVal Visible As Boolean, ByVal Filename As String, ByVal ExParam As String) As Long
        ' Returns -1 when Feature is Nothing or TinIndex is outside 1 to the TIN count, and 0 if
        ' an exception occurs. On success it stores the feature and returns the current number of
        ' TINs. Features are kept only in m_allFeatures and are not passed to the viewers here.
        Dim newFeat As TinFeature
        Try

            If (Feature Is Nothing) Then
                Return -1&
            End If

            If TinIndex > 0& And TinIndex <= m_allTins.Count Then

                newFeat.ti_feature = Feature
                ' Stored 0-based, unlike the 1-based TinIndex it receives.
                newFeat.ti_tinindex = TinIndex - 1&
                newFeat.ti_visible = Visible
                newFeat.ti_filename = Filename
                newFeat.ti_exparam = ExParam

                m_allFeatures.Add(newFeat)
                Return m_allTins.Count

            Else
                Return -1&
            End If

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Acts directly on both viewers and leaves m_allFeatures unchanged.
    ''' </summary>
    Public Sub RemoveFeature(ByVal FeatureHandle As Integer)

        tinVisor.RemoveFeature(FeatureHandle)
        tinVisorPequenio.RemoveFeature(FeatureHandle)

    End Sub

    Public Sub ClearFeatures()
        tinVisor.ClearFeatures()
        tinVisorPequenio.ClearFeatures()

    End Sub

    '------------------------------------------------------------
    ' Private Subs
    '------------------------------------------------------------
    Private Function ToolBarButton(ByVal name As String) As ToolBarButton
        ' Finds a button by a linear search on its Tag; when no tag matches it returns Nothing,
        ' and a caller that sets Pushed or Enabled on the result would then throw.
        Dim Boton As ToolBarButton
        For Each Boton In BarraHerramientas.Buttons
            If Boton.Tag = name Then
                Return Boton
            End If
        Next
        Return Nothing
    End Function

    '------------------------------------------------------------
    ' Scale Elevation
    '------------------------------------------------------------

    Private Sub ElevationScale_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles ElevationScale.Scroll
        ' The slider value is divided by 10, so 10 gives 1 and "1:1", and 25 gives 2.5 and
        ' "1:2.5"; only the main viewer's TinScale changes.
        Dim scale As Double = ElevationScale.Value / 10
        tinVisor.TinScale = scale
        LEscalaElevacion.Text = "1:" & scale
    End Sub

    '------------------------------------------------------------
    ' Pic in Pic Views
    '------------------------------------------------------------
    Private Sub MenuSuperUserView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuSuperUserView.Click
        ' Unchecking the current mode hides the picture-in-picture view; ActualizarModosMenus then
        ' resets all the check marks from the viewer's actual mode.
        MenuSuperUserView.Checked = Not MenuSuperUserView.Checked
        If MenuSuperUserView.Checked Then
            tinVisorPequenio.ViewMode = tkViewMode.vmSuper
        Else
            tinVisorPequenio.ViewMode = tkViewMode.vmNone
        End If
        ActualizarModosMenus()
    End Sub

    Private Sub MenuParticipatorView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuParticipatorView.Click
        MenuParticipatorView.Checked = Not MenuParticipatorView.Checked
        If MenuParticipatorView.Checked Then
            tinVisorPequenio.ViewMode = tkViewMode.vmParticipator
        Else
            tinVisorPequenio.ViewMode = tkViewMode.vmNone
        End If
        ActualizarModosMenus()
    End Sub

    Private Sub MenuBlimpView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBlimpView.Click
        MenuBlimpView.Checked = Not MenuBlimpView.Checked
        If MenuBlimpView.Checked Then
            tinVisorPequenio.ViewMode = tkViewMode.vmBlimp
        Else
            tinVisorPequenio.ViewMode = tkViewMode.vmNone
        End If
        ActualizarModosMenus()
    End Sub

    Private Sub MenuHidePip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuHidePip.Click
        MenuHidePip.Checked = Not MenuHidePip.Checked
        ' Hides the small view whatever the check mark was; ActualizarModosMenus then checks this
        ' item.
        tinVisorPequenio.ViewMode = tkViewMode.vmNone
        ActualizarModosMenus()
    End Sub

    ''' <summary>
    ''' Keeps the panel visibility and the four menu check marks matching the small viewer's mode:
    ''' exactly one item is checked, and the panel is hidden only for vmNone. Other mode values
    ''' leave everything unchanged.
    ''' </summary>
    Private Sub ActualizarModosMenus()

        If tinVisorPequenio.ViewMode = tkViewMode.vmSuper Then
            Me.panelPicInPic.Visible = True
            MenuSuperUserView.Checked = True
            MenuParticipatorView.Checked = False
            MenuBlimpView.Checked = False
            MenuHidePip.Checked = False
        ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmParticipator Then
            Me.panelPicInPic.Visible = True
            MenuSuperUserView.Checked = False
            MenuParticipatorView.Checked = True
            MenuBlimpView.Checked = False
            MenuHidePip.Checked = False
        ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmBlimp Then
            Me.panelPicInPic.Visible = True
            ' The blimp view is re-centered every time it is shown in the small viewer.
            tinVisorPequenio.CenterBlimp = True
            MenuSuperUserView.Checked = False
            MenuParticipatorView.Checked = False
            MenuBlimpView.Checked = True
            MenuHidePip.Checked = False
        ElseIf tinVisorPequenio.ViewMode = tkViewMode.vmNone Then
            Me.panelPicInPic.Visible = False
            MenuSuperUserView.Checked = False
            MenuParticipatorView.Checked = False
            MenuBlimpView.Checked = False
            MenuHidePip.Checked = True
        End If

    End Sub

    Private Sub F3D_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            ' Scales the form only on the first Load; the fade-in and viewer initialization run on
            ' every Load.
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
        InicializarComponentes()
    End Sub

    Private Sub F3D_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades the form out as it closes; the viewers are released later, in Dispose.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    '--------------------------------------------------------------------------------------------------
    ' Estructuras
    '--------------------------------------------------------------------------------------------------

    Private Structure TinInfo
        ''' <summary>
        ''' An entry either holds the TIN or image object directly or names the file it is opened
        ''' from; AbrirTin uses a file name whenever it is not empty.
        ''' </summary>
        Dim ti_tin As Object
        Dim ti_tinfname As String
        Dim ti_img As Object
        Dim ti_imgfname As String
        Dim ti_listname As String
        Dim ti_visible As Boolean
    End Structure

    Private Structure TinFeature
        Dim ti_feature As Object
        Dim ti_filename As String
        ''' <summary>
        ''' Holds the 0-based TIN position that AddFeature derives from its 1-based argument.
        ''' </summary>
        Dim ti_tinindex As Integer
        Dim ti_visible As Boolean
        Dim ti_exparam As String
    End Structure

    Public Overloads Sub Dispose()
        ' Releases the viewers before the base Dispose tears down the controls that contain them.
        CerrarComponentes()
        Dispose(True)

        GC.SuppressFinalize(Me)
    End Sub

End Class
