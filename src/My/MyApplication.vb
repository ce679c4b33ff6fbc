' Prepares the Gecko engine at startup: it makes a profile folder beside the program, starts the
' engine from its Firefox folder, and turns on debugging and chrome registration only when
' manifest files are found.
Imports Gecko


Namespace My

Partial Class MyApplication

    Protected Overrides Function OnStartup(ByVal eventArgs As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
        Dim root As String = My.Application.Info.DirectoryPath
        Dim profile As String = root & "\Firefox\Profile"

        ' An existing profile folder is kept as it is, so saved browser data survives restarts.
        If Not System.IO.Directory.Exists(profile) Then
            System.IO.Directory.CreateDirectory(profile)
        End If

        ' The profile path is set before Initialize so the engine opens with that profile.
        Xpcom.ProfileDirectory = profile
        Xpcom.Initialize("Firefox")

        GeckoPreferences.User("general.useragent.override") = "PPBrowser"

        If System.IO.File.Exists(root & "\Firefox\chrome.manifest") Then
            ' We're debugging
            Global.BririFen.mGlobal.GeckoDebugMode = True
            GeckoPreferences.User("devtools.debugger.remote-enabled") = True
            ' This checks a second manifest under root\chrome, not the Firefox one tested above.
            If System.IO.File.Exists(root & "\chrome\chrome.manifest") Then
            Dim lChromeDir As nsIFile = Xpcom.NewNativeLocalFile(My.Application.Info.DirectoryPath & "\chrome")
            Dim lManifest As nsIFile = lChromeDir.Clone()
            lManifest.Append(New nsAString("chrome.manifest"))
            Xpcom.ComponentRegistrar.AutoRegister(lManifest)
            ' Now add the bootstrapped manifest location for XUL
            Xpcom.ComponentManager.AddBootstrappedManifestLocation(lChromeDir)
            End If
        End If
        ' Returning True lets application startup continue.
        Return True

    End Function

End Class

End Namespace
