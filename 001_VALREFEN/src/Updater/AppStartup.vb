' Launches the Windows Forms app on its main form and holds shared helpers around the stored
' settings: validating them, editing them in a modal dialog, and pushing the user name and
' password into the API credentials.
Namespace Updater
Class AppStartup
    Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New VALREFEN.EvnoDex.F_Main())
    End Sub

    Friend Shared ReadOnly Property SettingsAreValid As Boolean
        Get
            If String.IsNullOrWhiteSpace(Configuration.Settings.UserName) OrElse
                String.IsNullOrWhiteSpace(Configuration.Settings.Password) Then Return False
            ' Reading this property has a side effect: an empty download path is replaced by the
            ' user profile folder and then counts as valid.
            If String.IsNullOrWhiteSpace(Configuration.Settings.DownloadPath) Then
                Configuration.Settings.DownloadPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            Else
                If Not IO.Directory.Exists(Configuration.Settings.DownloadPath) Then Return False
            End If
            Return True
        End Get
    End Property


    Friend Shared Function ShowSettingsDialog() As DialogResult
        Using f As New VALREFEN.EvnoDex.F_Settings()
            Return f.ShowDialog
        End Using
    End Function

    Friend Shared Sub ApplyCredentials()
        VALREFEN.EvnoDex.Models.EvnoDexAPI.Credentials.SetUsernameAndPassword(Configuration.Settings.UserName, Configuration.Settings.Password)
    End Sub
End Class
End Namespace
