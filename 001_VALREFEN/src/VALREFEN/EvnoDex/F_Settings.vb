' Lets the user edit the updater's shared configuration settings: credentials, download folder,
' and the startup and logging flags. Load copies the Settings values into the controls, and any
' edit enables the Apply button. OK and Apply both run SaveSettings, which validates first and
' writes the values back and calls Settings.Save only when every check passes. OK then closes the
' form, while Apply leaves it open and disables itself again. Two static helpers check a path
' field and an email address, each returning a Boolean.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace VALREFEN.EvnoDex
Public Class F_Settings

    Private Sub F_Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On OS major versions below 6, the form uses the system control color and default font
        ' instead of its designed look.
        If Environment.OSVersion.Version.Major < 6 Then
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.Font = SystemFonts.DefaultFont
        End If

        TB_EvnoDex_UserName.Text = Global.Updater.Configuration.Settings.UserName
        TB_EvnoDex_Password.Text = Global.Updater.Configuration.Settings.Password
        TB_DownloadFolderPath.Text = Global.Updater.Configuration.Settings.DownloadPath

        TB_StartMinimized.Checked = Global.Updater.Configuration.Settings.StartMinimized
        TB_ErrorLog.Checked = Global.Updater.Configuration.Settings.LogErrors

        ' This must come after the assignments above, because filling the text boxes and
        ' checkboxes raises the change handlers that enable Apply.
        B_Apply.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns False without touching Settings when validation fails, so callers keep the form open
    ''' or leave Apply enabled.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        If ValidateForm() Then
            Global.Updater.Configuration.Settings.UserName = TB_EvnoDex_UserName.Text
            Global.Updater.Configuration.Settings.Password = TB_EvnoDex_Password.Text
            Global.Updater.Configuration.Settings.DownloadPath = TB_DownloadFolderPath.Text

            Global.Updater.Configuration.Settings.StartMinimized = TB_StartMinimized.Checked
            Global.Updater.Configuration.Settings.LogErrors = TB_ErrorLog.Checked

            Global.Updater.Configuration.Settings.Save()
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Runs every check before deciding, so the user sees all problems in one message rather than
    ''' one at a time.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim Cancel As Boolean = False
        Dim ErrorMessage As New StringBuilder

        If String.IsNullOrWhiteSpace(TB_EvnoDex_UserName.Text) Then
            Cancel = True
            ErrorMessage.AppendLine("Missing EvnoDex Username.")
        End If

        If String.IsNullOrWhiteSpace(TB_EvnoDex_Password.Text) Then
            Cancel = True
            ErrorMessage.AppendLine("Missing EvnoDex Password.")
        End If

        If String.IsNullOrWhiteSpace(TB_DownloadFolderPath.Text) Then
            Cancel = True
            ErrorMessage.AppendLine("Missing EvnoDex Downloads Path.")
        ElseIf Not IO.Directory.Exists(TB_DownloadFolderPath.Text) Then
            Cancel = True
            ErrorMessage.AppendLine("EvnoDex Downloads Path does not exist.")
        End If

        ' If everything is okay return true and exit function
        If Not Cancel Then Return True

        ' Else Show a nice error message of validation errors and return false.
        ErrorMessage.Insert(0, "Please correct the following items on the settings form:" & Environment.NewLine)
        MessageBox.Show(Me, ErrorMessage.ToString, "Please Correct All Required Settings", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Return False
    End Function

    ''' <summary>
    ''' Expects a path to a file rather than a folder: an existing directory is rejected, and a
    ''' missing parent directory is created as a side effect and then re-checked. Messages
    ''' accumulate in the caller's builder, and the first failing check returns before the rest run.
    ''' </summary>
    Private Shared Function ValidateFolderPathField(ByVal FolderPath As String, ByVal FieldName As String, ByVal ErrorMessages As StringBuilder) As Boolean
        If String.IsNullOrEmpty(FolderPath) Then
            ErrorMessages.AppendLine(String.Format("Missing {0}.", FieldName))
            Return False
        End If

        If IO.Directory.Exists(FolderPath) Then
            ErrorMessages.AppendLine(String.Format("Can't specify a folder path for {0}.", FieldName))
            Return False
        End If

        If Not IO.Directory.Exists(IO.Path.GetDirectoryName(FolderPath)) Then
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FolderPath))

            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(FolderPath)) Then
                ErrorMessages.AppendLine(String.Format("Invalid Folder path specified for {0}.", FieldName))
                Return False
            End If
        End If

        Return True
    End Function

    Private Shared Function IsValidEmail(ByVal EmailAddress As String) As Boolean
        If String.IsNullOrWhiteSpace(EmailAddress) Then Return False
        Return Regex.IsMatch(EmailAddress, "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]{2,4}$")
    End Function

    Private Sub TB_SettingsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_StartMinimized.CheckedChanged, TB_ErrorLog.CheckedChanged, TB_EvnoDex_UserName.TextChanged, TB_EvnoDex_Password.TextChanged, TB_DownloadFolderPath.TextChanged
        B_Apply.Enabled = True
    End Sub

    Private Sub B_DownloadFolder_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DownloadFolder_Browse.Click
        ' If the path is non-empty but no longer exists, the dialog keeps its previous selection;
        ' if it is empty, the dialog starts at the user profile folder.
        If TB_DownloadFolderPath.Text.Length > 0 Then
            If System.IO.Directory.Exists(TB_DownloadFolderPath.Text) Then
                TB_DownloadFolder_Browse.SelectedPath = TB_DownloadFolderPath.Text
            End If
        Else
            TB_DownloadFolder_Browse.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        End If

        ' Only OK overwrites the text box, and that change in turn enables Apply through the
        ' change handlers.
        If Me.TB_DownloadFolder_Browse.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.TB_DownloadFolderPath.Text = TB_DownloadFolder_Browse.SelectedPath
        End If
    End Sub

    Private Sub B_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If SaveSettings() Then
            Me.Close()
        End If
    End Sub

    Private Sub SubmitChanges(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Apply.Click
        If SaveSettings() Then
            ' Apply is disabled only after a successful save, so changes that fail validation can
            ' still be applied after correction.
            B_Apply.Enabled = False
        End If
    End Sub

    Private Sub TB_DownloadFolderPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DownloadFolderPath.TextChanged
        B_Apply.Enabled = True
    End Sub
End Class
End Namespace
