''' <summary>
''' The front end against the stand-in service that the test command starts. The settings are shared,
''' so these tests stay in one class and never run side by side.
''' </summary>
Public Class AppTests
    Implements IDisposable

    ''' <summary>
    ''' A random name under the temp folder gives each test instance its own download folder.
    ''' Dispose deletes that folder and everything in it.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' xUnit creates a new instance for each test, so these lines reset the shared settings before
    ''' every test, undoing changes an earlier test made.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(_folder)
        Updater.Configuration.Settings.UserName = "listener"
        Updater.Configuration.Settings.Password = "news-desk"
        Updater.Configuration.Settings.DownloadPath = _folder
        Updater.Configuration.Settings.StartMinimized = False
        Updater.Configuration.Settings.LogErrors = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub

    ''' <summary>
    ''' Waits up to 20 seconds. Application.DoEvents pumps the message queue so the form's handlers
    ''' and timers can run on this thread.
    ''' </summary>
    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(20)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' Evaluates the condition once more, so a timeout fails the test instead of returning
        ' quietly.
        Assert.True(condition())
    End Sub

    Private Shared Function StartMainWindow() As F_Main
        Dim form As New F_Main()
        form.Show()
        ' SubItems(2) is the third column of a log row. Startup counts as done once the waiting
        ' message appears.
        WaitFor(Function() form.LV_Logs.Items.Cast(Of ListViewItem).Any(Function(item) item.SubItems(2).Text = "Waiting for the next download."))
        Return form
    End Function

    ''' <summary>
    ''' Counts exact matches only, so a message logged by both startup and a later action gives 2.
    ''' </summary>
    Private Shared Function LogCount(form As F_Main, text As String) As Integer
        Return form.LV_Logs.Items.Cast(Of ListViewItem).Count(Function(item) item.SubItems(2).Text = text)
    End Function

    ''' <summary>
    ''' Runs one of the window's own event handlers, as a click on its control would.
    ''' </summary>
    Private Shared Sub Click(form As F_Main, handler As String, Optional e As EventArgs = Nothing)
        ' Looks up a private instance handler by name and passes Nothing as the sender. e defaults
        ' to Nothing. Any exception the handler throws comes back wrapped in
        ' TargetInvocationException.
        GetType(F_Main).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, e})
    End Sub

    <Fact>
    Public Sub StartFillsTheProgramListFromTheService()
        Using form As F_Main = StartMainWindow()
            Assert.Equal({"National News", "South Australian News", "Regional News (second segment missing)"},
                         form.LV_ProgramList.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(1).Text))
            Assert.Equal("sa_news_1.wav, sa_news_2.wav", form.LV_ProgramList.Items(1).SubItems(2).Text)
            Assert.Equal(_folder, form.L_DownloadPath.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutTabShowsTheAssemblysTitleVersionAndCopyright()
        Dim app As Assembly = GetType(F_Main).Assembly
        Using form As F_Main = StartMainWindow()
            Assert.Equal(app.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, form.L_About_Title.Text)
            Assert.Equal("Version " & app.GetName().Version.ToString(), form.L_About_Version.Text)
            Assert.Equal(app.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright, form.L_About_Copyright.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheListAndLogsTheCount()
        Using form As F_Main = StartMainWindow()
            Click(form, "B_RefreshProgramList_LinkClicked")
            ' Startup already logged one refresh with this text, so a count of 2 shows the click's
            ' refresh has finished.
            WaitFor(Function() LogCount(form, "Program list refreshed: 3 programs.") = 2)
            Assert.Equal(3, form.LV_ProgramList.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheStartLinkStartsAStoppedDownloader()
        Using form As F_Main = StartMainWindow()
            ' GetValue returns Object, so .Stop() is a late-bound call. The loaded window has to
            ' be stopped before the link reads "Start".
            GetType(F_Main).GetProperty("_Downloader", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form).Stop()
            Assert.Equal("Start", form.B_StopStartDownloader.Text)
            Click(form, "B_StopStartDownloader_LinkClicked")
            ' The first waiting message came from startup, so the second one marks the restart.
            WaitFor(Function() LogCount(form, "Waiting for the next download.") = 2)
            Assert.False(form.B_StopStartDownloader.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnErrorIsLoggedFirstCountedWrittenToTheErrorLogAndClearedOnTheLogsTab()
        ' With a wrong password the service answers 401. LogErrors sends that error to the error
        ' log file as well.
        Updater.Configuration.Settings.Password = "wrong"
        Updater.Configuration.Settings.LogErrors = True
        Using form As New F_Main()
            form.Show()
            WaitFor(Function() form.B_ViewErrors.Visible)
            Assert.Equal("Waiting for the next download. - 1 errors", form.L_DownloadStatus.Text)
            ' The second log row holds the error text.
            Dim [error] As String = form.LV_Logs.Items(1).SubItems(2).Text
            Assert.Contains("(401) Unauthorized", [error])
            ' The file's last line ends with a tab, the error text and a newline.
            Assert.EndsWith(vbTab & [error] & Environment.NewLine, File.ReadAllText(Path.Combine(_folder, "EvnoDex Errors.log")))

            ' Viewing the errors and then returning hides the link and drops the error count from
            ' the status.
            Click(form, "B_ViewErrors_LinkClicked")
            Click(form, "B_ReturnToProgramList_LinkClicked")
            Assert.True(form.B_DownloadNow.Visible)
            Assert.False(form.B_ViewErrors.Visible)
            Assert.Equal("Waiting for the next download.", form.L_DownloadStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsTheServicesContactsAndANewerVersion()
        Using form As F_Main = StartMainWindow()
            ' Runs the timer's tick directly instead of waiting for its interval.
            Click(form, "UpdateCheckTimer_Tick")
            WaitFor(Function() LogCount(form, "Version 1.1.0.0 is available.") = 1)
            Assert.True(form.P_UpdateWarning.Visible)
            Assert.Equal({"08 5550 1234", "help@example.org", "https://www.example.org/", "https://support.example.org/"},
                         {form.B_About_Phone.Text, form.B_About_Email.Text, form.B_About_WebSite.Text, form.B_About_SupportSite.Text})
        End Using
        ' The running version counts as older than neither itself nor version 0.9.
        Assert.False(VersionUtility.IsCurrentVersionOlder(VersionUtility.ApplicationVersion))
        Assert.False(VersionUtility.IsCurrentVersionOlder(New Version(0, 9)))
    End Sub

    <Fact>
    Public Sub ClosingHidesTheWindowAndATrayClickShowsIt()
        Using form As F_Main = StartMainWindow()
            form.Close()
            ' Closing only hides the window; the form is not disposed.
            Assert.False(form.IsDisposed)
            Assert.False(form.Visible)
            ' A right click leaves the window hidden. Only a left click shows it again.
            Click(form, "ToggleTrayVisibility", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
            Assert.False(form.Visible)
            Click(form, "ToggleTrayVisibility", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.True(form.Visible)
            ' Mono fails when it removes the balloon of a tray icon that is still shown as the tests end.
            form.TB_TrayIcon.Visible = False
        End Using
    End Sub

    <Fact>
    Public Sub ClickingTheTimeSwitchesBetween12And24Hours()
        Using form As F_Main = StartMainWindow()
            WaitFor(Function() form.L_CurrentTime.Text <> "")
            ' In 12-hour mode the text ends with the AM/PM designator, so a trailing "M" shows
            ' which mode is on.
            Dim before As Boolean = form.L_CurrentTime.Text.EndsWith("M")
            Click(form, "L_CurrentTime_Click")
            Assert.NotEqual(before, form.L_CurrentTime.Text.EndsWith("M"))
            Assert.Equal(Date.Now.ToString("dddd, d MMMM yyyy"), form.L_CurrentDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsNeedCredentialsAndAnExistingFolder()
        ' Checks the cases in turn. A folder that does not exist fails. An empty path is replaced
        ' by the user profile folder and passes. A password of only whitespace fails.
        Assert.True(Updater.AppStartup.SettingsAreValid)
        Updater.Configuration.Settings.DownloadPath = Path.Combine(_folder, "missing")
        Assert.False(Updater.AppStartup.SettingsAreValid)
        Updater.Configuration.Settings.DownloadPath = ""
        Assert.True(Updater.AppStartup.SettingsAreValid)
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), Updater.Configuration.Settings.DownloadPath)
        Updater.Configuration.Settings.Password = " "
        Assert.False(Updater.AppStartup.SettingsAreValid)
    End Sub

    <Fact>
    Public Sub SettingsDialogShowsTheSettingsAndApplySavesThem()
        Using dialog As New F_Settings()
            dialog.Show()
            Assert.Equal({"listener", "news-desk", _folder}, {dialog.TB_EvnoDex_UserName.Text, dialog.TB_EvnoDex_Password.Text, dialog.TB_DownloadFolderPath.Text})
            ' Apply stays disabled until something has changed, and clicking it disables it again.
            Assert.False(dialog.B_Apply.Enabled)
            dialog.TB_ErrorLog.Checked = True
            dialog.B_Apply.PerformClick()
            Assert.False(dialog.B_Apply.Enabled)
        End Using
        ' Reload reads back the saved values, so LogErrors being True shows that Apply saved it
        ' and did not only set it in memory.
        Updater.Configuration.Settings.Reload()
        Assert.True(Updater.Configuration.Settings.LogErrors)
        Assert.Equal(_folder, Updater.Configuration.Settings.DownloadPath)
    End Sub
End Class
