' At startup, makes sure a per-user Gecko profile folder exists under local application data, then
' points Xpcom at it and initializes Xpcom.
Namespace My
	Partial Class MyApplication
	    
	    Protected Overrides Function OnStartup(ByVal eventArgs As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
	        ' establece el directorio de perfil de GeckoFx al directorio "LocalApplicationData"
	        Dim path As String = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData), "postewin", "DefaultProfile")
	        If (Not (New System.IO.DirectoryInfo(path)).Exists) Then
	            System.IO.Directory.CreateDirectory(path)
	        End If

	        ' The profile directory is set before Initialize so that the engine starts with this
	        ' folder.
	        Gecko.Xpcom.ProfileDirectory = path
	        Gecko.Xpcom.Initialize(GetDirectorioXulRunner())
	        ' Returning True lets application startup continue.
	        Return True
	    End Function
	End Class
End Namespace
