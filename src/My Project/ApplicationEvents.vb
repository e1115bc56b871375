Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            startPath = Info.DirectoryPath
            UpgradeSettings()
            ' No types are stored before the first run.
            If My.Settings.types.Length < 1 Then InitSettings()
            ' Comes after InitSettings so that allAudioExts is built from the types just set.
            ' VerifyKey then fills licenseType, where empty means unregistered.
            UpdateExts()
            VerifyKey(My.Settings.key, licenseType)
        End Sub

    End Class

End Namespace
