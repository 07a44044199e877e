Option Compare Text
Option Explicit On
Imports MClases_Genericas
Imports System.Collections.Generic
Imports MapWinGIS

''' <summary>
''' Saves and restores what the program keeps on disk: the general configuration and calculation
''' parameters under its startup folder, and the support head lists, whole projects with their SIG
''' files, drawings and insulator, conductor and parameter catalogues that the user places. Most
''' branches first check MConfiguracionEjecutable.General.EsModoNL and then pick the file name,
''' extension, dataset or type for that mode, so a file written in one mode is only looked for in
''' that mode. Binary files go through BinaryFormatter; user-chosen ones that are read back
''' (projects, support heads, imported parameters) pass through the private binder, which limits
''' deserialization to the program's own types. Dialog helpers return a path, or an empty string on
''' cancel, which the Guardar/Cargar methods take; a project lives in a folder whose name matches
''' its file name.
''' </summary>
Module MRestaurarGuardarConfiguraciones

    ''' <summary>
    ''' Each path is built once from the executable's startup folder and ends with a backslash, so
    ''' callers append a file name directly, e.g. GetDirectorioConfiguracion() + "Configuración
    ''' general.dat".
    ''' </summary>
    Private directorioConfiguracion As String = Application.StartupPath + "\Config\"
    Private directorioParametrosCalculoUsuario As String = Application.StartupPath + "\Parámetros de cálculo\"
    Private directorioConductoresUsuario As String = Application.StartupPath + "\Conductores\"
    Private directorioAisladoresUsuario As String = Application.StartupPath + "\Aisladores\"
    Private directorioWWW As String = Application.StartupPath + "\www\"
    Private directorioXulRunner As String = Application.StartupPath + "\XulRunner\"

#Region "Directorios"

    ''' <summary>
    ''' The getters hand out these fixed paths; the three user folders are the starting folders of
    ''' the import and export dialogs further down, and the configuration folder holds the files
    ''' loaded at startup.
    ''' </summary>
    Friend Function GetDirectorioWWW() As String
        Return directorioWWW
    End Function

    Friend Function GetDirectorioXulRunner() As String
        Return directorioXulRunner
    End Function

    Friend Function GetDirectorioConfiguracion() As String
        Return directorioConfiguracion
    End Function

    Friend Function GetDirectorioParametrosCalculoUsuario() As String
        Return directorioParametrosCalculoUsuario
    End Function

    Friend Function GetDirectorioConductoresUsuario() As String
        Return directorioConductoresUsuario
    End Function

    Friend Function GetDirectorioAisladoresUsuario() As String
        Return directorioAisladoresUsuario
    End Function

#End Region

#Region "Configuración general"

#Region "Cargar"

    ''' <summary>
    ''' Startup routine: makes sure the configuration folder exists, then sets the general
    ''' configuration and the calculation parameters, using fresh default objects when a file is
    ''' missing, so a first run needs no files. The parameter file and type depend on EsModoNL:
    ''' NOMBRE_FICH_PARAM_CALCULO with CParametrosDeCalculo, or "Parámetros de cálculo.datu" with
    ''' CParametrosDeCalculoNL. A file that exists but cannot be read makes the exception propagate
    ''' to the caller, as the Cargar methods have no Catch.
    ''' </summary>
    Friend Sub ComprobarYEstablecerConfiguracion()
        If Not IO.Directory.Exists(directorioConfiguracion) Then
            IO.Directory.CreateDirectory(directorioConfiguracion)
        End If

        If Not IO.File.Exists(directorioConfiguracion + "Configuración general.dat") Then
            MConfiguracionEjecutable.General.SetConfiguracionGeneral(New CConfiguracionGeneral)
        Else
            CargarConfiguracionGeneral()
        End If

        If Not MConfiguracionEjecutable.General.EsModoNL Then
            If Not IO.File.Exists(directorioConfiguracion + MConfiguracion.NOMBRE_FICH_PARAM_CALCULO) Then
                MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo)
            Else
                CargarParametrosDeCalculo()
            End If
        Else
            If Not IO.File.Exists(directorioConfiguracion + "Parámetros de cálculo.datu") Then
                MConfiguracionEjecutable.General.SetParametrosDeCalculo(New MClases_Genericas_NL.CParametrosDeCalculoNL(True))
            Else
                CargarParametrosDeCalculo()
            End If
            ' In NL mode the traction criteria and the cable data in structure loads are rebuilt
            ' on both paths, after the parameters are set, so they follow the parameter set now in
            ' use.
            MConfiguracionEjecutable.General.ResetearCriteriosTraccion()
            MConfiguracionEjecutable.General.ActualizarCablesEnCargasEstructuras()
        End If
    End Sub

    ''' <summary>
    ''' Reads the parameter file for the current mode straight into
    ''' MConfiguracionEjecutable.General, then runs AdaptarAVersion on the object just stored. A
    ''' missing file raises from the FileStream constructor inside the Try, so Finally sees a
    ''' Nothing stream and only the exception reaches the caller.
    ''' </summary>
    Friend Sub CargarParametrosDeCalculo()
        Dim aFileStream As IO.FileStream = Nothing
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Try
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                aFileStream = New IO.FileStream(directorioConfiguracion + MConfiguracion.NOMBRE_FICH_PARAM_CALCULO, IO.FileMode.Open)
                MConfiguracionEjecutable.General.SetParametrosDeCalculo(aBinaryFormatter.Deserialize(aFileStream))
                MConfiguracionEjecutable.General.GetParametrosDeCalculo.AdaptarAVersion()
            Else
                aFileStream = New IO.FileStream(directorioConfiguracion + "Parámetros de cálculo.datu", IO.FileMode.Open)
                MConfiguracionEjecutable.General.SetParametrosDeCalculo(aBinaryFormatter.Deserialize(aFileStream))
                MConfiguracionEjecutable.General.GetParametrosDeCalculo.AdaptarAVersion()
            End If
        Finally
            If aFileStream IsNot Nothing Then
                aFileStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads the alternative parameter set from "Parámetros de cálculo articulo 30.dat" into the
    ''' caller's variable; ByRef means the caller's reference is replaced and
    ''' MConfiguracionEjecutable.General is not touched. The stream opens before the Try, so a
    ''' missing file throws before any cleanup is needed, and AdaptarAVersion runs only after a
    ''' successful read with the stream already closed.
    ''' </summary>
    Friend Sub CargarParametrosDeCalculoArticulo30(ByRef paramCalculo As CParametrosDeCalculo)
        Dim aFileStream As IO.FileStream = New IO.FileStream(directorioConfiguracion + "Parámetros de cálculo articulo 30.dat", IO.FileMode.Open)
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Try
            paramCalculo = CType(aBinaryFormatter.Deserialize(aFileStream), CParametrosDeCalculo)
        Finally
            aFileStream.Close()
        End Try
        paramCalculo.AdaptarAVersion()
    End Sub

    ''' <summary>
    ''' Replaces the whole general configuration with the one on disk; the CType makes a file
    ''' holding any other type fail with InvalidCastException, which propagates like any read error.
    ''' </summary>
    Friend Sub CargarConfiguracionGeneral()
        Dim aFileStream As IO.FileStream = New IO.FileStream(directorioConfiguracion + "Configuración general.dat", IO.FileMode.Open)
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Try
            MConfiguracionEjecutable.General.SetConfiguracionGeneral(CType(aBinaryFormatter.Deserialize(aFileStream), CConfiguracionGeneral))
        Finally
            aFileStream.Close()
        End Try
    End Sub

#End Region

#Region "Guardar"

    ''' <summary>
    ''' Overwrites (FileMode.Create) the parameter file of the current mode with the set held in
    ''' General; it is the same file ComprobarYEstablecerConfiguracion reads at the next start, so
    ''' the saved set becomes the startup default.
    ''' </summary>
    Friend Sub GuardarParametrosDeCalculo()
        Dim aFileStream As IO.FileStream
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        If Not MConfiguracionEjecutable.General.EsModoNL Then
            aFileStream = New IO.FileStream(directorioConfiguracion + MConfiguracion.NOMBRE_FICH_PARAM_CALCULO, IO.FileMode.Create)
            aBinaryFormatter.Serialize(aFileStream, MConfiguracionEjecutable.General.GetParametrosDeCalculo())
        Else
            aFileStream = New IO.FileStream(directorioConfiguracion + "Parámetros de cálculo.datu", IO.FileMode.Create)
            aBinaryFormatter.Serialize(aFileStream, MConfiguracionEjecutable.General.GetParametrosDeCalculo())
        End If
        aFileStream.Close()
    End Sub

    ''' <summary>
    ''' Overwrites the file that CargarConfiguracionGeneral reads; the two literal file names must
    ''' stay identical.
    ''' </summary>
    Friend Sub GuardarConfiguracionGeneral()
        Dim aFileStream As IO.FileStream = New IO.FileStream(directorioConfiguracion + "Configuración general.dat", IO.FileMode.Create)
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        aBinaryFormatter.Serialize(aFileStream, MConfiguracionEjecutable.General.GetConfiguracionGeneral())
        aFileStream.Close()
    End Sub

#End Region

#End Region

#Region "Cabeza apoyo"

    ''' <summary>
    ''' Returns the chosen .pcab path, or an empty string on cancel; GuardarCabezaApoyo does not
    ''' test for the empty string, and FileStream would reject it.
    ''' </summary>
    Friend Function NombreCabezaApoyoAGuardar() As String
        Dim savefiledialog1 As SaveFileDialog = New SaveFileDialog()
        savefiledialog1.Title = "Guardar cabeza apoyo"
        savefiledialog1.Filter = "Cabeza apoyo (*.pcab)|*.pcab"
        If savefiledialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return savefiledialog1.FileName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Serializes the whole coordinate list as one object, replacing any existing file;
    ''' CargarCabezaApoyo reads it back as a List(Of CCoordenadasCabezaApoyo), which the binder
    ''' accepts because it is a List of a program class.
    ''' </summary>
    Friend Sub GuardarCabezaApoyo(ByVal rutaYNombreCabezaApoyo As String, ByRef listaCoordenadasPuntoCable As List(Of CCoordenadasCabezaApoyo))
        Dim aFileStream As IO.FileStream = New IO.FileStream(rutaYNombreCabezaApoyo, IO.FileMode.Create)
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        aBinaryFormatter.Serialize(aFileStream, listaCoordenadasPuntoCable)
        aFileStream.Close()
    End Sub

    ''' <summary>
    ''' The caller's list is cleared first, then the ByRef variable is pointed at the newly read
    ''' list. If the file is missing or the binder rejects it, the exception propagates and the
    ''' caller keeps its original list, now empty.
    ''' </summary>
    Friend Sub CargarCabezaApoyo(ByVal nombreArchivo As String, ByRef listaCoordenadas As List(Of CCoordenadasCabezaApoyo))
        listaCoordenadas.Clear()
        Dim aFileStream As IO.FileStream = New IO.FileStream(nombreArchivo, IO.FileMode.Open)
        Dim aBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        aBinaryFormatter.Binder = New CBinderFicherosDelPrograma()
        Try
            listaCoordenadas = CType(aBinaryFormatter.Deserialize(aFileStream), List(Of CCoordenadasCabezaApoyo))
        Finally
            aFileStream.Close()
        End Try
    End Sub

#End Region

#Region "proyecto"

    ''' <summary>
    ''' A save dialog lets the user type a new project name, and OverwritePrompt is off because
    ''' GuardarProyecto asks on its own before replacing a project. An existing file returns its
    ''' folder; a new name returns a folder named after it, e.g. "...\Obras\Linea2.plp" gives
    ''' "...\Obras\Linea2", where GuardarProyecto then writes "Linea2.plp". Cancel returns an empty
    ''' string.
    ''' </summary>
    Friend Function DirectorioProyectoAGuardar() As String
        Dim ofd As SaveFileDialog = New SaveFileDialog
        ofd.OverwritePrompt = False
        ofd.Title = "Seleccionar directorio proyecto Postewin v5.2"

        If MConfiguracionEjecutable.General.EsModoNL Then
            ofd.Filter = "Archivo Postewin v5.2(*.pnl)|*.pnl"
        Else
            ofd.Filter = "Archivo Postewin v5.2(*.plp)|*.plp"
        End If

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            If IO.File.Exists(ofd.FileName) Then
                Return IO.Path.GetDirectoryName(ofd.FileName)
            Else
                Return IO.Path.GetDirectoryName(ofd.FileName) + IO.Path.DirectorySeparatorChar + IO.Path.GetFileNameWithoutExtension(ofd.FileName)
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Deletes the top-level files of the folder and leaves subfolders alone. The first failure
    ''' (missing folder, locked file) ends the loop and is swallowed, so the remaining files stay
    ''' and the caller is not told.
    ''' </summary>
    Friend Sub VaciarDirectorio(ByVal strDirectory As String)
        Try
            Dim arch As String() = IO.Directory.GetFiles(strDirectory)
            For Each file As String In arch
                IO.File.Delete(file)
            Next
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Same as VaciarDirectorio, then removes the folder itself; Directory.Delete is non-recursive,
    ''' so a folder that still holds subfolders or undeleted files stays, again with no error
    ''' surfaced.
    ''' </summary>
    Friend Sub BorrarDirectorio(ByVal strDirectory As String)
        Try
            Dim arch As String() = IO.Directory.GetFiles(strDirectory)
            For Each file As String In arch
                IO.File.Delete(file)
            Next
            IO.Directory.Delete(strDirectory)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Serializes an object into memory; GuardarProyecto uses the bytes to compare the live project
    ''' with its backup file. Returns Nothing if serialization throws, which sonIgualesBytesArray
    ''' counts as different.
    ''' </summary>
    Private Function ObjectToByteArray(ByVal _Object As Object) As Byte()
        Try
            Dim _MemoryStream As IO.MemoryStream = New IO.MemoryStream()
            Dim _BinaryFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            _BinaryFormatter.Serialize(_MemoryStream, _Object)
            Return _MemoryStream.ToArray()
        Catch _Exception As Exception
            ' Error
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the whole stream into an array sized from Length and closes it on success. A length
    ''' beyond Integer range makes Convert.ToInt32 throw inside the Try, so the result is Nothing,
    ''' as for any other error.
    ''' </summary>
    Private Function GetStreamAsByteArray(ByVal stream As IO.Stream) As Byte()
        Try
            Dim streamLength As Integer = Convert.ToInt32(stream.Length)
            ' ReDim der Größe des streams
            Dim fileData As Byte() = New Byte(streamLength - 1) {}
            '' Kopiere den Stream in das Bytearray 
            stream.Read(fileData, 0, streamLength)
            '' Schließe den Stream
            stream.Close()
            ' Liefert ein byte array 
            Return fileData
        Catch e As Exception
            ' Error
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Byte-by-byte equality with early exit: either array being Nothing, or a length mismatch,
    ''' counts as not equal, while two empty arrays are equal. The Boolean comes back as Object, so
    ''' the caller's If converts it late-bound.
    ''' </summary>
    Private Function sonIgualesBytesArray(ByRef ar1 As Byte(), ByRef ar2 As Byte()) As Object
        Dim i As Integer

        If Not ar1 Is Nothing AndAlso Not ar2 Is Nothing Then

        Else
            Return False
        End If

        If Not (ar1.Length = ar2.Length) Then
            Return False
        End If

        For i = 0 To ar1.Length - 1
            If Not (ar1(i) = ar2(i)) Then
                Return False
            End If
        Next i

        Return True
    End Function

    ''' <summary>
    ''' Saves the project into directorioProyecto as &lt;folder name&gt;.plp, or .pnl in NL mode. It
    ''' creates the folder, asks before overwriting when needed, keeps a .bck of the previous file
    ''' and serializes all of MConfiguracionEjecutable.General. It then brings the SIG folder in
    ''' line with the data entry mode. SIG files that fail are collected by name and reported
    ''' together in Finally; any other failure gets one generic message.
    ''' </summary>
    Friend Sub GuardarProyecto(ByVal directorioProyecto As String, Optional ByVal esGuardarComo As Boolean = False)

        Dim _FileStream As IO.FileStream = Nothing
        ' Starts as a single newline and each failing SIG file appends its name plus a newline, so
        ' still equalling vbNewLine later means nothing failed.
        Dim mensajeFicherosSIGNoCopiados As String = vbNewLine
        Try

            If Not IO.Directory.Exists(directorioProyecto) Then
                IO.Directory.CreateDirectory(directorioProyecto)
            End If

            ' E.g. "...\Obras\Linea1" gives "...\Obras\Linea1\Linea1.plp"; CargarProyecto builds
            ' the same path, so file and folder names must match.
            Dim rutaYNombreProyecto As String = directorioProyecto + IO.Path.DirectorySeparatorChar + IO.Path.GetFileName(directorioProyecto) + "." + If(MConfiguracionEjecutable.General.EsModoNL, "pnl", "plp")

            ' Asks only when the file exists and this is either Save As or a folder other than the
            ' current project's; an ordinary save into the current project overwrites without
            ' asking. AndAlso keeps the dialog from appearing in other cases, and any answer but
            ' Yes leaves everything untouched.
            If IO.File.Exists(rutaYNombreProyecto) AndAlso (esGuardarComo OrElse Not MConfiguracionEjecutable.General.GetDirectorioProyecto.Equals(directorioProyecto)) AndAlso _
               MessageBox.Show("¿ Deseas sobreescribir el proyecto existente ?", "", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            'Copiamos el proyecto a extesión bck.
            Try
                ' The previous project file is moved to the same name with .bck. When a .bck
                ' already exists, the live project serialized in memory is compared with its bytes
                ' and the old .bck is replaced only if they differ; if they match, the previous
                ' file stays and is overwritten below. Errors here are swallowed, so the save
                ' continues without a backup.
                If IO.File.Exists(rutaYNombreProyecto) Then
                    Dim rutaNombreBck As String = IO.Path.ChangeExtension(rutaYNombreProyecto, "bck")
                    If IO.File.Exists(rutaNombreBck) Then
                        Dim arr1 As Byte() = ObjectToByteArray(MConfiguracionEjecutable.General)
                        Dim arr2 As Byte() = GetStreamAsByteArray(IO.File.Open(rutaNombreBck, IO.FileMode.Open))
                        If Not sonIgualesBytesArray(arr1, arr2) Then
                            IO.File.Delete(rutaNombreBck)
                            IO.File.Move(rutaYNombreProyecto, rutaNombreBck)
                        End If
                    Else
                        IO.File.Move(rutaYNombreProyecto, rutaNombreBck)
                    End If

                End If

            Catch ex As Exception

            End Try


            ' FileMode.Create truncates whatever file is still at this path.
            _FileStream = New IO.FileStream(rutaYNombreProyecto, IO.FileMode.Create)
            Dim _BinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()

            ' Read before SetDirectorioProyecto and compared with the value read afterwards, to
            ' tell whether the SIG folder location changed along with the project folder.
            Dim directorioAnteriorSIG As String = MConfiguracionEjecutable.General.GetDirectorioSIG()
            'Cambiamos el directorio donde se encuentra los ficheros SIG.

            MConfiguracionEjecutable.General.SetDirectorioProyecto(directorioProyecto)

            'SERIALIZAMOS TODA LA CONFIGURACION GENERAL!!!!!!!!
            'EL TRUCO ESTA EN SERIALIZAR EL DIRECTORIO DONDE SE HAN GUARDADO LOS FICHEROS SIG ANTES DE GUARDAR EL PROYECTO.
            _BinaryFormatter.Serialize(_FileStream, MConfiguracionEjecutable.General)
            ' Closed before the SIG copying, so the project file is complete on disk even if
            ' copying fails later; the close in Finally then has nothing left to do.
            _FileStream.Close()

            ' Now reflects the new project directory; it is joined to file names by plain
            ' concatenation below, so it has to end with a path separator.
            Dim directorioActualSIG As String = MConfiguracionEjecutable.General.GetDirectorioSIG()

            'Copiamos los SIG.                                
            If MConfiguracionEjecutable.General.GetModoEntradaDatos = EModoEntradaDatos.MODO_SIG Then

                ' In SIG mode the target folder is created if missing. An existing one is emptied
                ' when grids will be written again or when it differs from the previous folder,
                ' compared case-insensitively, so old files do not mix with the new set.
                If Not IO.Directory.Exists(directorioActualSIG) Then
                    IO.Directory.CreateDirectory(directorioActualSIG)
                ElseIf FSIG.GetListadoGrids().Count > 0 OrElse Not directorioAnteriorSIG.ToLower.Equals(directorioActualSIG.ToLower) Then
                    VaciarDirectorio(directorioActualSIG)
                End If

                ' Shown here and hidden again in Finally.
                FControladorMDI.VisibilidadProgresoBarraEstado(True)

                ' With grids loaded, every layer is written from memory: grids, then images, then
                ' contour and user shapefiles. One counter n runs across all three loops, so
                ' progress is measured against GetCantidadCapas(False); e.g. the third of four
                ' files shows 75.
                If FSIG.GetListadoGrids().Count > 0 Then 'Copiamos primero los archivos grid.
                    Dim cantidadArchivosCapaSIG As Integer = FSIG.GetCantidadCapas(False)
                    Dim n As Integer = 1
                    For Each gr As Grid In FSIG.GetListadoGrids()
                        Try
                            FControladorMDI.AsignarProgresoBarraProgreso(String.Format("Guardando archivo {0} [{1} de {2}]", IO.Path.GetFileName(gr.Filename), n, cantidadArchivosCapaSIG), (100 * n) / cantidadArchivosCapaSIG)

                            Dim rutaNombreGridACopiar As String = directorioActualSIG + IO.Path.GetFileName(gr.Filename)

                            ' A grid is written only when it has a file name and no file of that
                            ' name is already in the target, so two layers with the same file name
                            ' produce one file. A failure records the name and the loop moves on.
                            If Not (String.IsNullOrEmpty(gr.Filename) OrElse IO.File.Exists(rutaNombreGridACopiar)) Then
                                gr.Save(rutaNombreGridACopiar, GridFileType.UseExtension, Nothing)
                            End If

                        Catch
                            mensajeFicherosSIGNoCopiados += IO.Path.GetFileName(gr.Filename) + vbNewLine
                        Finally
                            n += 1
                        End Try
                    Next

                    For Each imaG As MapWinGIS.Image In FSIG.GetImages
                        Try
                            FControladorMDI.AsignarProgresoBarraProgreso(String.Format("Guardando archivo {0} [{1} de {2}]", IO.Path.GetFileName(imaG.Filename), n, cantidadArchivosCapaSIG), (100 * n) / cantidadArchivosCapaSIG)

                            Dim rutaNombreImagenACopiar As String = directorioActualSIG + IO.Path.GetFileName(imaG.Filename)
                            If Not (String.IsNullOrEmpty(imaG.Filename) OrElse IO.File.Exists(rutaNombreImagenACopiar)) Then
                                ' Images whose source file still exists are copied byte for byte,
                                ' overwriting; otherwise the in-memory image is saved in the
                                ' format given by the extension.
                                If IO.File.Exists(imaG.Filename) Then
                                    IO.File.Copy(imaG.Filename, rutaNombreImagenACopiar, True)
                                Else
                                    imaG.Save(rutaNombreImagenACopiar, True, ImageType.USE_FILE_EXTENSION, Nothing)
                                End If
                            End If
                        Catch
                            mensajeFicherosSIGNoCopiados += IO.Path.GetFileName(imaG.Filename) + vbNewLine
                        Finally
                            n += 1
                        End Try
                    Next
                    Dim _Shapefile As Shapefile = Nothing
                    ' Only shapefiles with the CONTORNO and USUARIO functions are saved here, each
                    ' under its own file name in the new folder.
                    For Each capaShpGisTmp As CShapeFile_SIG In FSIG.GetShapesFilesTmp(New FUNCION_SHAPEFILE() {FUNCION_SHAPEFILE.CONTORNO, FUNCION_SHAPEFILE.USUARIO})
                        _Shapefile = capaShpGisTmp.shapeFile
                        Try

                            FControladorMDI.AsignarProgresoBarraProgreso(String.Format("Guardando archivo {0} [{1} de {2}]", IO.Path.GetFileName(_Shapefile.Filename), n, cantidadArchivosCapaSIG), (100 * n) / cantidadArchivosCapaSIG)

                            If Not String.IsNullOrEmpty(_Shapefile.Filename) Then
                                _Shapefile.SaveAs(directorioActualSIG + IO.Path.GetFileName(_Shapefile.Filename), Nothing)
                            End If
                        Catch
                            mensajeFicherosSIGNoCopiados += IO.Path.GetFileName(_Shapefile.Filename) + vbNewLine
                        Finally
                            n += 1
                        End Try

                    Next

                Else
                    ' Without grids nothing is rewritten from memory. If the SIG folder moved,
                    ' every top-level file of the old folder is copied over, overwriting, and each
                    ' layer's absolute path becomes new folder plus old file name, e.g.
                    ' "...\Antiguo\capa.shp" becomes directorioActualSIG + "capa.shp". If it did
                    ' not move, nothing is copied.
                    If Not directorioAnteriorSIG.ToLower.Equals(directorioActualSIG.ToLower) Then
                        Dim numeroFicherosSIG As Integer = CInt(CStr(My.Computer.FileSystem.GetFiles(directorioAnteriorSIG).Count))
                        Dim n As Integer = 1
                        For Each fichero As String In My.Computer.FileSystem.GetFiles(directorioAnteriorSIG, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                            Try
                                FControladorMDI.AsignarProgresoBarraProgreso(String.Format("Guardando archivo {0} [{1} de {2}]", IO.Path.GetFileName(fichero), n, numeroFicherosSIG), (100 * n) / numeroFicherosSIG)
                                IO.File.Copy(fichero, directorioActualSIG + IO.Path.GetFileName(fichero), True)
                            Catch
                                mensajeFicherosSIGNoCopiados += IO.Path.GetFileName(fichero) + vbNewLine
                            Finally
                                n += 1
                            End Try
                        Next

                        'Cambiamos las rutas de las diferentes capas.
                        For Each capaSIG As CCapaSIG In MConfiguracionEjecutable.General.GetSIG.GetListadoCapas
                            ' These paths change after the project was serialized, so the saved
                            ' file still holds the previous layer paths; CargarProyecto calls
                            ' AdaptarRutasAbsolutasSIG after loading.
                            capaSIG.SetRutaAbsoluta(directorioActualSIG + IO.Path.GetFileName(capaSIG.GetRutaAbsoluta))
                        Next
                    End If
                End If

            Else
                ' Outside SIG mode, any SIG folder in the project is removed; BorrarDirectorio
                ' ignores its own failures.
                BorrarDirectorio(directorioActualSIG)
            End If

        Catch ex As Exception
            ' The generic I/O message appears only when no SIG file was recorded as failed;
            ' otherwise Finally shows the list instead, so the user gets one message, not two.
            If mensajeFicherosSIGNoCopiados.Equals(vbNewLine) Then
                MsgBox("Se ha producido un error de Entrada-Salida a la hora de guardar el proyecto !", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en guardar proyecto")
            End If
        Finally
            If _FileStream IsNot Nothing Then
                _FileStream.Close()
            End If

            If Not mensajeFicherosSIGNoCopiados.Equals(vbNewLine) Then
                MsgBox(String.Format("Se ha producido un error de Entrada-Salida a la hora de guardar los siguientes ficheros SIG: {0}", vbNewLine + mensajeFicherosSIGNoCopiados), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en guardar proyecto")
            End If
            ' Hidden and reset on every exit path, including the early Exit Sub after a No to the
            ' overwrite prompt, since Exit Sub inside Try still runs Finally.
            FControladorMDI.VisibilidadProgresoBarraEstado(False)
            FControladorMDI.AsignarProgresoBarraProgreso("", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the folder that holds the chosen file. CargarProyecto then looks for &lt;folder
    ''' name&gt;.plp/.pnl inside it, so choosing "...\Linea1\Otro.plp" makes it look for
    ''' "...\Linea1\Linea1.plp" and show the folder-name hint.
    ''' </summary>
    Friend Function DirectorioProyectoACargar() As String
        Dim ofd As OpenFileDialog = New OpenFileDialog
        ofd.Title = "Seleccionar directorio proyecto Postewin v5.2"

        If MConfiguracionEjecutable.General.EsModoNL Then
            ofd.Filter = "Archivo Postewin v5.2(*.pnl)|*.pnl"
        Else
            ofd.Filter = "Archivo Postewin v5.2(*.plp)|*.plp"
        End If

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return IO.Path.GetDirectoryName(ofd.FileName)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Reads a project through the restricted binder and checks the result before it replaces the
    ''' live project. It then rebinds the project to the folder it was actually opened from. Errors
    ''' only produce a message box, and errors raised before the assignment leave the current
    ''' project as it was.
    ''' </summary>
    Friend Sub CargarProyecto(ByVal directorioProyecto As String)
        Dim _FileStream As IO.FileStream = Nothing
        Try
            Dim rutaNombreProyecto As String = directorioProyecto + IO.Path.DirectorySeparatorChar + IO.Path.GetFileName(directorioProyecto) + "." + If(MConfiguracionEjecutable.General.EsModoNL, "pnl", "plp")
            _FileStream = New IO.FileStream(rutaNombreProyecto, IO.FileMode.Open)
            Dim _BinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            _BinaryFormatter.Binder = New CBinderFicherosDelPrograma()
            Dim objeto As Object
            _FileStream.Position = 0
            objeto = _BinaryFormatter.Deserialize(_FileStream)
            ' Closed right after reading, so the file is released before the checks.
            _FileStream.Close()
            ' The object must be exactly CGeneral outside NL mode and exactly CGeneralNL in NL
            ' mode (a subclass fails the IsNot test), and it must carry calculation parameters;
            ' GetParametrosDeCalculo is called late-bound on Object.
            If (Not MConfiguracionEjecutable.General.EsModoNL AndAlso objeto.GetType IsNot GetType(CGeneral)) OrElse _
               (MConfiguracionEjecutable.General.EsModoNL AndAlso objeto.GetType IsNot GetType(MClases_Genericas_NL.CGeneralNL)) OrElse _
                objeto.GetParametrosDeCalculo Is Nothing Then
                ' The message text routes the handler below: any exception whose message contains
                ' "CGeneral" gets the other-version message instead of the folder-name hint.
                Throw New Exception("CGeneral")
            End If
            MConfiguracionEjecutable.General = CType(objeto, CGeneral)

            ' The deserialized object carries the directory it was saved in, because
            ' GuardarProyecto sets it before serializing. So the real folder is set first, then
            ' the SIG paths are adapted, then AdaptarAVersion runs.
            MConfiguracionEjecutable.General.SetDirectorioProyecto(directorioProyecto)
            MConfiguracionEjecutable.General.AdaptarRutasAbsolutasSIG()
            MConfiguracionEjecutable.General.AdaptarAVersion()
        Catch ex As Runtime.Serialization.SerializationException
            ' Also reached when the binder rejects a type in the file, since it throws
            ' SerializationException.
            MessageBox.Show("Error en formato!. Proyecto corrupto o formato irreconocible. Verifica que el proyecto sea el adecuado a la versión actual!")
        Catch ex As Exception
            If Not ex.Message.Contains("CGeneral") Then
                MessageBox.Show(ex.Message + " Verifica que la denominación del directorio coincida con la del proyecto.")
            Else
                MessageBox.Show("Parece ser que el proyecto pertecene a otra versión de Postewin (Verifica si se trata o nó de la versión Universal).")
            End If
        Finally
            If _FileStream IsNot Nothing Then
                _FileStream.Close()
            End If
        End Try
    End Sub

#End Region

#Region "planos"

    ''' <summary>
    ''' Cancel does nothing; FileSaveAs returning False is the only failure reported here.
    ''' </summary>
    Friend Sub GuardarPlanoComo(ByRef plano As AxVECAD_OCXLib.AxVecad)
        Dim saveFichero As SaveFileDialog = New SaveFileDialog
        saveFichero.Title = "Guardar plano como ..."
        saveFichero.Filter = "Archivo plano(*.dwg)|*.dwg"

        If saveFichero.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not plano.FileSaveAs(saveFichero.FileName) Then
                MsgBox(String.Format("Se ha producido un error a la hora de guardar el plano en {0}.", saveFichero.FileName), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en guardar plano.")
            End If
        End If
    End Sub

#End Region

#Region "Exportar/Importar catálogos"

    ''' <summary>
    ''' Replaces the insulator catalogue with the contents of an XML file. The file is read into a
    ''' new dataset ignoring any inline schema, every stored row is deleted, then Update writes the
    ''' dataset's rows. Extension, dataset and adapter are picked by mode (.aia or .aiau). Returns
    ''' True only when the user confirmed and every step finished; cancel, or an error after its
    ''' message, gives False.
    ''' </summary>
    Public Function ImportarAisladores() As Boolean
        Dim aux As Boolean = False
        Dim OpenFileDialogImportar As OpenFileDialog = New OpenFileDialog()
        OpenFileDialogImportar.InitialDirectory = GetDirectorioAisladoresUsuario()
        OpenFileDialogImportar.FilterIndex = 1

        Try
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                OpenFileDialogImportar.Filter = "Archivo aia (*.aia)|*.aia"

                If OpenFileDialogImportar.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
                    Dim dataSet As DBMS_Evravel_DataSet = New DBMS_Evravel_DataSet()
                    dataSet.ReadXml(OpenFileDialogImportar.FileName, Data.XmlReadMode.IgnoreSchema)
                    tableAdapter.EliminarTodasLasTuplasAisladores()
                    tableAdapter.Update(dataSet)
                    aux = True
                End If
            Else
                OpenFileDialogImportar.Filter = "Archivo aiau (*.aiau)|*.aiau"

                If OpenFileDialogImportar.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_NL_DataSetTableAdapters.Aisladores_NLTableAdapter = New DBMS_Evravel_NL_DataSetTableAdapters.Aisladores_NLTableAdapter()
                    Dim dataSet As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
                    dataSet.ReadXml(OpenFileDialogImportar.FileName, Data.XmlReadMode.IgnoreSchema)
                    tableAdapter.EliminarTodasLasTuplasAisladoresNL()
                    tableAdapter.Update(dataSet)
                    aux = True
                End If
            End If

        Catch ex As Exception
            MsgBox("Error de lectura en disco.", MsgBoxStyle.Critical, "")
        End Try
        Return aux
    End Function

    ''' <summary>
    ''' Same sequence as ImportarAisladores for conductors (.aic or .aicu); here ReadXml uses its
    ''' default mode, so an inline schema in the file is taken into account.
    ''' </summary>
    Public Function ImportarConductores() As Boolean
        Dim aux As Boolean = False
        Dim OpenFileDialogImportar As OpenFileDialog = New OpenFileDialog()
        OpenFileDialogImportar.InitialDirectory = GetDirectorioConductoresUsuario()
        OpenFileDialogImportar.FilterIndex = 1
        Try
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                OpenFileDialogImportar.Filter = "Archivo aic (*.aic)|*.aic"
                If OpenFileDialogImportar.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter = New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
                    Dim dataSet As DBMS_Evravel_DataSet = New DBMS_Evravel_DataSet()
                    dataSet.ReadXml(OpenFileDialogImportar.FileName)
                    tableAdapter.EliminarTodasLasTuplasConductores()
                    tableAdapter.Update(dataSet)
                    aux = True
                End If
            Else
                OpenFileDialogImportar.Filter = "Archivo aicu (*.aicu)|*.aicu"
                If OpenFileDialogImportar.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter = New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter()
                    Dim dataSet As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
                    dataSet.ReadXml(OpenFileDialogImportar.FileName)
                    tableAdapter.ELiminarTodasLasTuplasConductoresNL()
                    tableAdapter.Update(dataSet)
                    aux = True
                End If
            End If

        Catch ex As Exception
            MsgBox("Error de lectura en disco.", MsgBoxStyle.Critical, "")
        End Try
        Return aux
    End Function

    ''' <summary>
    ''' Imports a parameter set written by ExportarParametrosDeCalculo (.aipdc or .aipcu by mode)
    ''' through the restricted binder. In NL mode the user is asked first when traction criteria
    ''' exist, and again when existing supports have types and functions that differ from the
    ''' imported set. A No at either prompt changes nothing. Accepting installs the set, adapts it,
    ''' resets the NL-dependent data and redraws. It then saves the set through
    ''' GuardarParametrosDeCalculo.
    ''' </summary>
    Public Sub ImportarParametrosDeCalculo()
        Dim stream As IO.Stream = Nothing
        Dim OpenFileDialogImportar As OpenFileDialog = New OpenFileDialog()
        OpenFileDialogImportar.InitialDirectory = GetDirectorioParametrosCalculoUsuario
        OpenFileDialogImportar.Filter = If(Not MConfiguracionEjecutable.General.EsModoNL, "Archivo aipdc (*.aipdc)|*.aipdc", "Archivo aipcu (*.aipcu)|*.aipcu")
        OpenFileDialogImportar.FilterIndex = 1

        If OpenFileDialogImportar.ShowDialog = Windows.Forms.DialogResult.OK Then
            With MConfiguracionEjecutable.General
                Try
                    stream = OpenFileDialogImportar.OpenFile()
                    Dim _BinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                    _BinaryFormatter.Binder = New CBinderFicherosDelPrograma()
                    ' Both flags start True: outside NL mode, or in NL mode with no criteria or
                    ' supports, the import goes ahead without prompts, and supports are reset only
                    ' when a comparison actually found a difference.
                    Dim resultadoSN As Boolean = True
                    Dim mismosTiposYFunciones As Boolean = True

                    If stream IsNot Nothing Then
                        Dim paramCalculo As Object = _BinaryFormatter.Deserialize(stream)

                        If .EsModoNL Then
                            If .GetCriteriosTraccionNL(0).Count > 0 Then
                                resultadoSN = (MessageBox.Show("Los criterios de tracción serán reseteados. ¿ Deseas continuar ?", "", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes)
                            End If

                            If resultadoSN AndAlso .GetListadoApoyos.Count > 0 Then
                                ' GetTiposYFuncionesApoyosNL is called late-bound on the
                                ' deserialized Object; the comparison runs only if the user has
                                ' agreed so far and supports exist.
                                mismosTiposYFunciones = .GetParametrosDeCalculo.CompararTiposYFuncionesDeApoyos(paramCalculo.GetTiposYFuncionesApoyosNL)

                                If Not mismosTiposYFunciones Then
                                    resultadoSN = (MessageBox.Show("Las funciones de los apoyos serán reseteados. ¿ Seguro qué deseas continuar ?", "", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes)
                                End If

                            End If
                        End If

                        If resultadoSN Then
                            .SetParametrosDeCalculo(paramCalculo)
                            .GetParametrosDeCalculo.AdaptarAVersion()
                            If .EsModoNL Then
                                .ResetearCriteriosTraccion()
                                .ActualizarCablesEnCargasEstructuras()
                                ' Supports are reset and both drawings refreshed only when the
                                ' comparison found different types or functions.
                                If Not mismosTiposYFunciones Then
                                    .ResetearApoyosTrasImportarParamCalculo()
                                    FPlanos.GetPerfil.ReColorearApoyos(True)
                                    FPlanos.GetPlanta.ReDibujarTodasLasCatenarias(True)
                                End If
                            End If
                            ' Persisting makes the imported set the one
                            ' ComprobarYEstablecerConfiguracion loads at the next start.
                            GuardarParametrosDeCalculo()
                        End If
                    End If

                Catch ex As Exception
                    MsgBox("Error de lectura en disco.", MsgBoxStyle.Critical, "")
                Finally
                    If stream IsNot Nothing Then
                        stream.Close()
                    End If
                End Try
            End With

        End If
    End Sub

    ''' <summary>
    ''' Writes the current insulator table from the database (.aia or .aiau by mode) as XML without
    ''' schema, the form ImportarAisladores reads back; FPlanos owns the dialog. Any error,
    ''' including one in the query, gives one write-error message.
    ''' </summary>
    Public Sub ExportarAisladores()
        Try
            Dim SaveFileDialogExportar As SaveFileDialog = New SaveFileDialog()
            SaveFileDialogExportar.InitialDirectory = GetDirectorioAisladoresUsuario()
            SaveFileDialogExportar.FilterIndex = 1
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                SaveFileDialogExportar.Filter = "Archivo aia (*.aia)|*.aia"
                If SaveFileDialogExportar.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
                    Dim dataSet As DBMS_Evravel_DataSet = New DBMS_Evravel_DataSet()
                    tableAdapter.ObtenerTodasLasTuplasAisladores(dataSet.Aisladores) 'Actualizamos el Dataset con la información actual.
                    dataSet.WriteXml(SaveFileDialogExportar.FileName, Data.XmlWriteMode.IgnoreSchema)
                End If
            Else
                SaveFileDialogExportar.Filter = "Archivo aiau (*.aiau)|*.aiau"
                If SaveFileDialogExportar.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_NL_DataSetTableAdapters.Aisladores_NLTableAdapter = New DBMS_Evravel_NL_DataSetTableAdapters.Aisladores_NLTableAdapter()
                    Dim dataSet As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
                    tableAdapter.ObtenerTodasLasTuplasAisladoresNL(dataSet.Aisladores_NL) 'Actualizamos el Dataset con la información actual.
                    dataSet.WriteXml(SaveFileDialogExportar.FileName, Data.XmlWriteMode.IgnoreSchema)
                End If
            End If
        Catch
            MsgBox("Error de escritura en disco.", MsgBoxStyle.Critical, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as ExportarAisladores for the conductor table, with WriteXml in its default mode;
    ''' ImportarConductores reads the file back.
    ''' </summary>
    Public Sub ExportarConductores()
        Try
            Dim SaveFileDialogExportar As SaveFileDialog = New SaveFileDialog()
            SaveFileDialogExportar.InitialDirectory = GetDirectorioConductoresUsuario()
            SaveFileDialogExportar.FilterIndex = 1
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                SaveFileDialogExportar.Filter = "Archivo aic (*.aic)|*.aic"
                If SaveFileDialogExportar.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter = New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
                    Dim dataSet As DBMS_Evravel_DataSet = New DBMS_Evravel_DataSet()

                    tableAdapter.ObtenerTodasLasTuplasConductores(dataSet.Conductores) 'Actualizamos el Dataset con la información actual.
                    dataSet.WriteXml(SaveFileDialogExportar.FileName)
                End If
            Else
                SaveFileDialogExportar.Filter = "Archivo aicu (*.aicu)|*.aicu"
                If SaveFileDialogExportar.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK Then
                    Dim tableAdapter As DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter = New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter()
                    Dim dataSet As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()

                    tableAdapter.ObtenerTodasLasTuplasConductoresNL(dataSet.Conductores_NL) 'Actualizamos el Dataset con la información actual.
                    dataSet.WriteXml(SaveFileDialogExportar.FileName)
                End If
            End If
        Catch
            MsgBox("Error de escritura en disco.", MsgBoxStyle.Critical, "")
        End Try
    End Sub

    ''' <summary>
    ''' Serializes the parameter set held in General into the stream the dialog opens, which creates
    ''' or truncates the file; this is the format ImportarParametrosDeCalculo reads. The stream is
    ''' closed even when serialization fails, and the failure reaches the outer Catch and its
    ''' message.
    ''' </summary>
    Public Sub ExportarParametrosDeCalculo()
        Try
            Dim SaveFileDialogExportar As SaveFileDialog = New SaveFileDialog()
            SaveFileDialogExportar.InitialDirectory = GetDirectorioParametrosCalculoUsuario

            SaveFileDialogExportar.FilterIndex = 1
            SaveFileDialogExportar.Filter = If(Not MConfiguracionEjecutable.General.EsModoNL, "Archivo aipdc (*.aipdc)|*.aipdc", "Archivo aipcu (*.aipcu)|*.aipcu")

            If SaveFileDialogExportar.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK Then
                Dim stream As IO.Stream = SaveFileDialogExportar.OpenFile()
                If stream IsNot Nothing Then
                    Try
                        Dim _BinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                        Dim paramCalculo As Object = MConfiguracionEjecutable.General.GetParametrosDeCalculo
                        _BinaryFormatter.Serialize(stream, MConfiguracionEjecutable.General.GetParametrosDeCalculo())
                    Finally
                        stream.Close()
                    End Try
                End If
            End If
        Catch
            MsgBox("Error de escritura en disco.", MsgBoxStyle.Critical, "")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Para los ficheros que elige el usuario (proyectos, parámetros de cálculo, cabezas de apoyo): sólo deja leer
    ''' los tipos que guarda el programa, es decir sus propias clases y enumeraciones, List(Of ...) y Hashtable;
    ''' cualquier otro tipo da SerializationException antes de crearse.
    ''' </summary>
    Private Class CBinderFicherosDelPrograma
        Inherits Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' BinaryFormatter calls this for each type name in the stream. Type.GetType resolves the
        ''' name, including assemblies named inside generic arguments, only through
        ''' EnsambladoPermitido. With throwOnError False an unresolvable name yields Nothing, which
        ''' becomes a SerializationException that CargarProyecto reports as a format error. Example:
        ''' List(Of CCoordenadasCabezaApoyo) resolves from the core library and the program assembly
        ''' and passes TipoPermitido.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim tipo As Type = Type.GetType(typeName + ", " + assemblyName, AddressOf EnsambladoPermitido, Nothing, False)
            If tipo Is Nothing OrElse Not TipoPermitido(tipo) Then
                Throw New Runtime.Serialization.SerializationException("Tipo no admitido en el fichero: " + typeName)
            End If
            Return tipo
        End Function

        ''' <summary>
        ''' Matches by simple name only, ignoring version and public key, so a stored assembly name
        ''' with a different version number still binds. Only the assembly that defines CGeneral and
        ''' the core library holding Object are offered; any other name gives Nothing.
        ''' </summary>
        Private Shared Function EnsambladoPermitido(ByVal nombre As Reflection.AssemblyName) As Reflection.Assembly
            For Each ensamblado As Reflection.Assembly In {GetType(CGeneral).Assembly, GetType(Object).Assembly}
                If nombre.Name = ensamblado.GetName().Name Then Return ensamblado
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Arrays are judged by their element type, and generics only as List(Of T) with every
        ''' argument allowed, so Dictionary or a generic program class fails. A program type passes
        ''' when its first base outside the program assembly is Object or System.Enum: a program
        ''' enum passes, a program class deriving from DataSet fails. Anything else must be
        ''' primitive, String or Hashtable, so Decimal and DateTime are rejected.
        ''' </summary>
        Private Shared Function TipoPermitido(ByVal tipo As Type) As Boolean
            If tipo.IsArray Then Return TipoPermitido(tipo.GetElementType())
            If tipo.IsGenericType Then Return tipo.GetGenericTypeDefinition() Is GetType(List(Of)) AndAlso tipo.GetGenericArguments().All(AddressOf TipoPermitido)
            If tipo.Assembly Is GetType(CGeneral).Assembly Then
                'Las clases del programa que derivan de tipos del framework (DataSet, delegados) no se guardan en estos ficheros.
                Dim base As Type = tipo
                Do While base.Assembly Is GetType(CGeneral).Assembly
                    base = base.BaseType
                Loop
                Return base Is GetType(Object) OrElse base Is GetType(System.Enum)
            End If
            Return tipo.IsPrimitive OrElse tipo Is GetType(String) OrElse tipo Is GetType(Hashtable)
        End Function
    End Class

End Module
