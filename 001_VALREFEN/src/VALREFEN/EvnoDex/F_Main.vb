' Connects a background audio downloader to the main window and keeps the window in step with it.
' The constructor builds the shared icon list and creates the downloader and the update checker.
' Load then validates settings, applies credentials, starts the downloader and starts the clock
' and update-check timers. Downloader events arrive off the UI thread and are passed through
' Invoke to cached handler delegates. Those handlers write to the log list, update program rows
' found by the guid in their Tag, and call UpdateUI to recompute buttons and the status label.
' Closing from the window hides it to the tray, and only the exit menu items or other close
' reasons reach the exit confirmation.
Imports VALREFEN.EvnoDex.Downloader
Imports VALREFEN.EvnoDex.Models
Imports System.Text
Imports System.ComponentModel
Imports System.Globalization
Imports EncodedStrings

Namespace VALREFEN.EvnoDex
Public Class F_Main

    ''' <summary>
    ''' Shared by both list views, so the log and the program list use the same keys; every ImageKey
    ''' set in this class must be one of the icon name fields below.
    ''' </summary>
    Private _imageList As ImageList

    ''' <summary>
    ''' Captured when the form instance is created, before the constructor body runs;
    ''' ClockTimer_Tick measures the uptime display from it.
    ''' </summary>
    Private _currentStarted As Date = Date.Now

    ''' <summary>
    ''' Icon keys come from the string table; each is used both as the key in Images.Add and as the
    ''' ImageKey in Log and SetProgramStatus, so a row only shows an icon if the two match.
    ''' </summary>
    Private ReadOnly StatusIconName As String = StringTable.GetString16()
    Private ReadOnly SuccessIconName As String = StringTable.GetString17()
    Private ReadOnly WarningIconName As String = StringTable.GetString18()
    Private ReadOnly ErrorIconName As String = StringTable.GetString19()
    Private ReadOnly DownloadingIconName As String = StringTable.GetString20()
    Private ReadOnly ScheduledIconName As String = StringTable.GetString21()
    Private ReadOnly DownloadStartedIconName As String = StringTable.GetString22()
    Private ReadOnly RefreshIconName As String = StringTable.GetString23()

    ''' <summary>
    ''' The order matters: InitializeComponent creates the list views and labels that
    ''' InitialiseImageList and LogMessage touch. Any exception only shows a message box, so later
    ''' steps are skipped and fields such as _Downloader may stay Nothing.
    ''' </summary>
    Public Sub New()

        Try

            InitializeComponent()

            InitialiseImageList()

            LogMessage(StringTable.GetString25())

            ' The downloader must exist before the Load event, which calls its Start method.
            InitialiseDownloader()

            ' Assigning the WithEvents field is what attaches OnCheckForUpdateCompleted through
            ' its Handles clause.
            _SoftwareUpdateChecker = New Updater.UpdateChecker()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub InitialiseImageList()

        _imageList = New ImageList()

        _imageList.Images.Add(StatusIconName, Updater.Properties.icon_information_16)
        _imageList.Images.Add(SuccessIconName, Updater.Properties.icon_success_16)
        _imageList.Images.Add(WarningIconName, Updater.Properties.icon_warning_16)
        _imageList.Images.Add(ErrorIconName, Updater.Properties.icon_error_16)
        _imageList.Images.Add(DownloadingIconName, Updater.Properties.icon_downloading_16)
        _imageList.Images.Add(ScheduledIconName, Updater.Properties.icon_scheduled_16)
        ' The started key reuses the downloading image, so queued and started rows look alike but
        ' keep separate keys.
        _imageList.Images.Add(DownloadStartedIconName, Updater.Properties.icon_downloading_16)
        _imageList.Images.Add(RefreshIconName, Updater.Properties.icon_refresh_16)

        ' Both image sizes point at the same 16-pixel list, so the icons show whichever view mode
        ' the list views use.
        LV_Logs.LargeImageList = _imageList
        LV_Logs.SmallImageList = _imageList

        LV_ProgramList.LargeImageList = _imageList
        LV_ProgramList.SmallImageList = _imageList

        ' Runs once during construction; later status text comes from UpdateUI and
        ' ClockTimer_Tick.
        ApplyTextResources()

    End Sub

    Private Sub ApplyTextResources()

        ' Mirrors the caption set by the designer.
        L_MainTitle.Text = Me.Text

        ' All three labels start with the same placeholder until UpdateUI or the clock tick
        ' replaces it.
        L_DownloadStatus.Text = StringTable.GetString26()
        L_DownloadPath.Text = StringTable.GetString26()
        L_LastRefreshTime.Text = StringTable.GetString26()

        L_About_Title.Text = My.Application.Info.Title
        L_About_Version.Text = String.Format(StringTable.GetString27(), My.Application.Info.Version)
        L_About_Copyright.Text = My.Application.Info.Copyright

        ' The ReadOnly colour fields are initialised before the constructor body runs, so
        ' _errorColor is already set here.
        B_ViewErrors.ForeColor = _errorColor

        L_CurrentTime.Text = String.Empty
        L_CurrentDate.Text = StringTable.GetString28()
        L_CurrentTimeZone.Text = String.Empty
        ' CStr formats the date with the current culture; ClockTimer_Tick later replaces this text
        ' with the full uptime line.
        L_ProgramStarted.Text = CStr(_currentStarted)

    End Sub

    ''' <summary>
    ''' Settings are checked and, if needed, edited before credentials are applied and the
    ''' downloader starts, so the first run uses a valid download path. Any failure is shown in a
    ''' message box and the remaining steps are skipped.
    ''' </summary>
    Private Sub F_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            If Updater.AppStartup.SettingsAreValid = False Then

                EditSettings()

            End If

            Updater.AppStartup.ApplyCredentials()

            _Downloader.Start()

            ' The same value is applied again in F_Main_Shown, after the form has actually been
            ' displayed.
            Me.Visible = Not Updater.Configuration.Settings.StartMinimized

            ClockTimer.Start()

            ' Chooses the clock's initial 12-hour mode when the culture's short time pattern
            ' contains the string-table marker; clicking the time label toggles it afterwards.
            _use12Hour = DateTimeFormatInfo.CurrentInfo.ShortTimePattern.Contains(StringTable.GetString29())

            ' Each tick only starts a check once more than six hours have passed since the last
            ' one.
            UpdateCheckTimer.Start()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub F_Main_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Re-applies the start-minimized setting now that the form is on screen.
        Me.Visible = Not Updater.Configuration.Settings.StartMinimized
    End Sub

    ''' <summary>
    ''' Shows the settings dialog, re-applies credentials, then pushes the new download path into
    ''' the running downloader, which otherwise keeps the path it was constructed with. Callers
    ''' start the downloader afterwards: Load starts it, and B_Settings_Click stops it around this
    ''' call.
    ''' </summary>
    Private Sub EditSettings()

        Updater.AppStartup.ShowSettingsDialog()

        Updater.AppStartup.ApplyCredentials()

        _Downloader.DownloadFolder = Updater.Configuration.Settings.DownloadPath

        LogMessage(StringTable.GetString30())

    End Sub

#Region "Downloader Code"

    ''' <summary>
    ''' Declared WithEvents so the VersionCheckCompleted handler is bound as soon as the constructor
    ''' assigns it.
    ''' </summary>
    Private WithEvents _SoftwareUpdateChecker As Updater.UpdateChecker

    ''' <summary>
    ''' No DL actually happens in the front end. Rather, this sets up the backend for futher use.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialiseDownloader()

        ' The folder is taken from settings once here; later changes reach the downloader only
        ' through EditSettings.
        _Downloader = New AudioDownloader(Updater.Configuration.Settings.DownloadPath)

        ' Note the use of the Invoke methods.
        ' The following routines affect the UI, thus they must execute on the UI thread as the downloader runs on a BW.

        AddHandler _Downloader.StatusChanged,
            Sub(status As AudioDownloaderStatus)
                ' Control.Invoke is synchronous, so the downloader thread waits until each UI
                ' handler has finished before it carries on.
                Invoke(statusChangedHandler, status)
            End Sub

        AddHandler _Downloader.RefreshedProgramList,
            Sub(total As Integer)
                Invoke(refreshedProgramListHandler, total)
            End Sub

        AddHandler _Downloader.DownloadQueued,
            Sub(program As AudioProgram)
                ' Queued and started events share the DownloadStartedEventHandler delegate type,
                ' since both carry a single AudioProgram.
                Invoke(downloadQueuedHandler, program)
            End Sub

        AddHandler _Downloader.DownloadStarted,
            Sub(program As AudioProgram)
                Invoke(downloadStartedHandler, program)
            End Sub

        AddHandler _Downloader.DownloadProgress,
            Sub(dl As AudioDownloadOperation)
                Invoke(downloadProgressHandler, dl)
            End Sub

        AddHandler _Downloader.DownloadFinished,
            Sub(result As AudioDownloadResult)
                Invoke(downloadFinishedHandler, result)
            End Sub

        AddHandler _Downloader.ErrorOccurred,
            Sub(message As String)
                Invoke(errorOccurredHandler, message)
            End Sub

    End Sub

    ''' <summary>
    ''' Stays Nothing until InitialiseDownloader runs; ClockTimer_Tick checks for that before
    ''' reading it.
    ''' </summary>
    Private WithEvents _Downloader As AudioDownloader

    ''' <summary>
    ''' The delegates are created once, at field initialisation, so every Invoke call passes the
    ''' same instance rather than building a new delegate for each event.
    ''' </summary>
    Private ReadOnly statusChangedHandler As AudioDownloader.StatusChangedEventHandler = AddressOf OnStatusChanged
    Private ReadOnly refreshedProgramListHandler As AudioDownloader.RefreshedProgramListEventHandler = AddressOf _Downloader_RefreshedProgramList
    Private ReadOnly downloadQueuedHandler As AudioDownloader.DownloadStartedEventHandler = AddressOf _Downloader_DownloadQueued
    Private ReadOnly downloadStartedHandler As AudioDownloader.DownloadStartedEventHandler = AddressOf _Downloader_DownloadStarted
    Private ReadOnly downloadProgressHandler As AudioDownloader.DownloadProgressEventHandler = AddressOf _Downloader_DownloadProgress
    Private ReadOnly downloadFinishedHandler As AudioDownloader.DownloadFinishedEventHandler = AddressOf _Downloader_DownloadFinished
    Private ReadOnly errorOccurredHandler As AudioDownloader.ErrorOccurredEventHandler = AddressOf _Downloader_ErrorOccurred

    ''' <summary>
    ''' Status-label and list colours; _windowTextColor restores the system text colour on cells
    ''' that were previously marked in red.
    ''' </summary>
    Private ReadOnly _successColor As Color = Color.DarkGreen
    Private ReadOnly _normalColor As Color = Color.DarkBlue
    Private ReadOnly _errorColor As Color = Color.Crimson
    Private ReadOnly _attemptSucceededColor As Color = Color.ForestGreen
    Private ReadOnly _windowTextColor As Color = Color.FromKnownColor(KnownColor.WindowText)
    ''' <summary>
    ''' Counts errors logged while the log tab is not selected; switching to the log tab resets it,
    ''' and UpdateUI shows it only while idle.
    ''' </summary>
    Private _totalErrors As Integer = 0

#Region "Downloader Event Handlers"

    ''' <summary>
    ''' Only IdleWait and Stopped are logged. Other statuses just refresh the display.
    ''' </summary>
    Private Sub OnStatusChanged(ByVal status As AudioDownloaderStatus)
        ' Only IdleWait and Stopped write a log entry; every status still ends in UpdateUI.
        Select Case status
            Case AudioDownloaderStatus.IdleWait
                ' Write to the log...
                LogMessage(StringTable.GetString31())
            Case AudioDownloaderStatus.Stopped
                ' Write to the log...
                LogWarning(StringTable.GetString32())
        End Select

        ' Update the UI.
        UpdateUI()

    End Sub

    ''' <summary>
    ''' A positive total rebuilds the whole program list, which resets every row's icon and download
    ''' columns to their initial state; zero is logged as a warning and the existing list stays as
    ''' it was.
    ''' </summary>
    Private Sub _Downloader_RefreshedProgramList(ByVal total As Integer)

        If total > 0 Then
            ' Populate the list view.
            PopulateProgramListview(_Downloader.ProgramList.Programs)
            Log(RefreshIconName, String.Format(StringTable.GetString33(), total))
        Else
            LogWarning(StringTable.GetString34())
        End If

        ' Update the UI.
        UpdateUI()

    End Sub

    ''' <summary>
    ''' Queuing only changes the row icon; nothing is logged until the download actually starts.
    ''' </summary>
    Private Sub _Downloader_DownloadQueued(program As AudioProgram)

        ' Set the status for the program item.
        SetProgramStatus(program.Data.guid, DownloadingIconName)

        UpdateUI()

    End Sub

    Private Sub _Downloader_DownloadStarted(program As AudioProgram)

        ' Set and log the status for the program item.
        Log(DownloadStartedIconName, String.Format(StringTable.GetString35(), program.Name))
        ' Passing Nothing as the success flag leaves the last-attempt cell in normal text, showing
        ' an attempt in progress.
        SetProgramStatus(program.Data.guid, DownloadStartedIconName)
        SetProgramLastDownload(program.Data.guid, Date.Now, Nothing)

        UpdateUI()

    End Sub

    Private Sub _Downloader_DownloadProgress(dl As AudioDownloadOperation)

        ' Logged on every progress event with the segments done so far and the total segment
        ' count.
        LogSuccess(String.Format(StringTable.GetString36(), dl.Program.Name, dl.SegmentsDownloaded, dl.SegmentCount))

        UpdateUI()

    End Sub

    ''' <summary>
    ''' Both branches set the row icon and the last-attempt cell. After UpdateUI, the result
    ''' overload then fills the next-download and last-success cells from the program's updated
    ''' state.
    ''' </summary>
    Private Sub _Downloader_DownloadFinished(ByVal result As AudioDownloadResult)

        ' Update the UI.
        If result.Success Then
            ' Write to the log + UI.
            LogSuccess(String.Format(StringTable.GetString37(), result.Program.Name))
            SetProgramStatus(result.Program.Data.guid, SuccessIconName)
            SetProgramLastDownload(result.Program.Data.guid, Date.Now, True)
        Else
            ' Write to the log + UI.
            LogError(String.Format(StringTable.GetString38(), result.Program.Name, result.Exception.Message))
            Dim message As String = String.Format(StringTable.GetString39(), result.Program.Name)
            ' Retry details are added only after at least one retry. The wait is the seconds until
            ' NextDownloadTimeUtc, e.g. next at 12:05:00 UTC with now at 12:00:30 gives 270.
            If result.Program.AttemptedRetries > 0 Then
                message += String.Format(StringTable.GetString40(), result.Program.AttemptedRetries, result.Program.Data.numberOfRetries) & String.Format(StringTable.GetString41(),
                    CInt((result.Program.NextDownloadTimeUtc - Date.UtcNow).Value.TotalSeconds))
            End If
            LogWarning(message)
            SetProgramStatus(result.Program.Data.guid, ErrorIconName)
            SetProgramLastDownload(result.Program.Data.guid, Date.Now, False)
        End If

        ' Update the UI.
        UpdateUI()

        ' Update the next download time.
        SetProgramLastDownload(result)

    End Sub

    ''' <summary>
    ''' Errors reported directly by the downloader go through LogError, so they count towards the
    ''' idle error badge as well.
    ''' </summary>
    Private Sub _Downloader_ErrorOccurred(ByVal message As String)
        ' Write to the log + UI.
        LogError(message)

        ' Update the UI.
        UpdateUI()

    End Sub

#End Region

    ''' <summary>
    ''' Updates the UI element visibility and text depending on the state of the underlying downloader classes.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateUI()

        ' The B_Settings, B_DownloadNow and B_RefreshProgramList buttons are disabled if the downloader is downloading.

        B_Settings.Enabled = True
        ' Every control is first reset to its default state, and the Select below overrides only
        ' what each status needs; a status not listed keeps these defaults.
        B_DownloadNow.Enabled = True
        B_RefreshProgramList.Enabled = True
        B_StopStartDownloader.Text = StringTable.GetString42()
        B_StopStartDownloader.Visible = False
        B_ViewErrors.Visible = False
        PB_DownloadThrobber.Visible = False

        ' Read on the UI thread because every caller runs there, either directly or through
        ' Invoke.
        Select Case _Downloader.Status

            Case AudioDownloaderStatus.IdleWait

                L_DownloadStatus.Text = StringTable.GetString31()
                L_DownloadStatus.ForeColor = _normalColor
                ' The error count is appended only while idle. Refreshing and downloading show
                ' their own text.
                If _totalErrors > 0 Then
                    L_DownloadStatus.Text &= String.Format(StringTable.GetString43(), _totalErrors)
                    L_DownloadStatus.ForeColor = _errorColor
                    B_ViewErrors.Visible = True
                End If

            ' Refreshing locks settings, download-now and refresh, and shows the throbber, but
            ' hides the stop link.
            Case AudioDownloaderStatus.RefreshingPrograms

                L_DownloadStatus.Text = StringTable.GetString44()

                L_DownloadStatus.ForeColor = _successColor
                B_Settings.Enabled = False
                B_DownloadNow.Enabled = False
                B_RefreshProgramList.Enabled = False
                PB_DownloadThrobber.Visible = True

            ' While downloading, the stop link is shown so the user can cancel. The segment number is
            ' one-based, e.g. 2 done of 5 shows 3.
            Case AudioDownloaderStatus.DownloadingPrograms

                ' CurrentDownload can be Nothing while the status is already downloading, so a
                ' generic text is shown instead of the program name.
                If _Downloader.CurrentDownload IsNot Nothing Then
                    L_DownloadStatus.Text = String.Format(StringTable.GetString45(), _Downloader.CurrentDownload.Program.Name) &
                                            String.Format(StringTable.GetString46(), _Downloader.CurrentDownload.SegmentsDownloaded + 1, _Downloader.CurrentDownload.SegmentCount)
                Else
                    L_DownloadStatus.Text = StringTable.GetString47()
                End If

                L_DownloadStatus.ForeColor = _successColor
                B_Settings.Enabled = False
                B_DownloadNow.Enabled = False
                B_RefreshProgramList.Enabled = False
                B_StopStartDownloader.Visible = True
                PB_DownloadThrobber.Visible = True

            ' The link text is switched so the same link restarts the downloader;
            ' B_StopStartDownloader_LinkClicked checks for Stopped to decide which action to take.
            Case AudioDownloaderStatus.Stopped

                L_DownloadStatus.Text = StringTable.GetString48()
                L_DownloadStatus.ForeColor = _errorColor
                B_StopStartDownloader.Text = StringTable.GetString49()
                B_StopStartDownloader.Visible = True

        End Select

        ' Refreshed on every call, so a path changed in the settings dialog appears after the next
        ' status update.
        L_DownloadPath.Text = Updater.Configuration.Settings.DownloadPath

    End Sub

    ''' <summary>
    ''' Clears and rebuilds every row. The columns are: item text (icon only), 1 name, 2 segment
    ''' filenames, 3 next download, 4 last success, 5 last attempt. SetProgramLastDownload writes to
    ''' 3, 4 and 5 by index, so the order of these Adds must not change.
    ''' </summary>
    Private Sub PopulateProgramListview(ByVal programs As IEnumerable(Of AudioProgram))

        LV_ProgramList.Items.Clear()

        For Each program As AudioProgram In programs

            Dim lvi As New ListViewItem()
            ' The guid in Tag is the only link between a row and its program; the lookups compare
            ' against it and B_DownloadNow_Click passes it back to the downloader.
            lvi.Tag = program.Data.guid
            ' Without this the row's style overrides each sub-item, and the red ForeColor set on
            ' individual cells would not show.
            lvi.UseItemStyleForSubItems = False

            ' Show validity with an icon.
            If program.IsValid Then
                lvi.ImageKey = ScheduledIconName
            Else
                lvi.ImageKey = ErrorIconName
            End If

            ' Add name and filename.
            lvi.SubItems.Add(program.Name)

            ' Show the filenames.
            Dim FilenameSubItem As New ListViewItem.ListViewSubItem()

            ' The filenames of all segments are joined with the string-table separator; a program
            ' with no segments gets a red placeholder instead.
            If program.Segments.Length > 0 Then

                FilenameSubItem.Text = String.Join(StringTable.GetString50(), program.Segments.Select(Function(segment) segment.filename).ToArray())

            Else
                ' We don't have enough information to create segments.
                FilenameSubItem.Text = StringTable.GetString51()
                FilenameSubItem.ForeColor = _errorColor

            End If

            lvi.SubItems.Add(FilenameSubItem)

            ' Help with populating the first and last download times.
            Dim NextDownloadSubItem As New ListViewItem.ListViewSubItem()

            ' The UTC time is converted to local time for display; a program with no scheduled
            ' time gets red placeholder text.
            If program.NextDownloadTimeUtc.HasValue Then
                NextDownloadSubItem.Text = CStr(program.NextDownloadTimeUtc.Value.ToLocalTime())
            Else
                NextDownloadSubItem.Text = StringTable.GetString52()
                NextDownloadSubItem.ForeColor = _errorColor

            End If

            lvi.SubItems.Add(NextDownloadSubItem)

            ' Set the initial last download success subitem.
            Dim LastSuccessSubitem As New ListViewItem.ListViewSubItem
            ' Both last-download cells start with the same placeholder that ClockTimer_Tick uses
            ' for an unknown value, and they are filled later by the download events.
            LastSuccessSubitem.Text = StringTable.GetString53()

            lvi.SubItems.Add(LastSuccessSubitem)

            Dim LastDownloadSubitem As New ListViewItem.ListViewSubItem
            LastDownloadSubitem.Text = StringTable.GetString53()

            lvi.SubItems.Add(LastDownloadSubitem)

            ' Shows more information about the program via a tooltip.
            lvi.ToolTipText = program.Name &
                          Environment.NewLine & String.Format(StringTable.GetString54(), vbTab, program.Data.startDateUTC.ToLocalTime()) &
                          Environment.NewLine & String.Format(StringTable.GetString55(), vbTab, program.Data.endDateUTC.ToLocalTime()) &
                          Environment.NewLine & String.Format(StringTable.GetString56(), vbTab, If(program.Data.HasAudioSegments, CObj(program.Data.audio.Length), StringTable.GetString57()))

            LV_ProgramList.Items.Add(lvi)
        Next
    End Sub

    ''' <summary>
    ''' Linear search by guid over all rows; an unknown guid, e.g. for a program dropped by a later
    ''' refresh, is ignored without error.
    ''' </summary>
    Private Sub SetProgramStatus(ByVal guid As String, ByVal imageKey As String)
        ' Find the relevant listview element.
        Dim lvi = LV_ProgramList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(item) item.Tag = guid)
        ' Update the image key.
        If lvi IsNot Nothing Then lvi.ImageKey = imageKey
    End Sub

    ''' <summary>
    ''' Cell 3 shows the next local download time. After a failed attempt with retries it adds the
    ''' retry counts in red, e.g. 2 of 3; otherwise it returns to normal colour. Cell 4 changes only
    ''' on success.
    ''' </summary>
    Private Sub SetProgramLastDownload(ByVal result As AudioDownloadResult)
        Dim Prog As AudioProgram = result.Program
        Dim lvi = LV_ProgramList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(item) item.Tag = result.Program.Data.guid)
        If lvi IsNot Nothing Then

            ' Update the next download status.
            If Prog.NextDownloadTimeUtc IsNot Nothing Then

                lvi.SubItems(3).Text = CStr(Prog.NextDownloadTimeUtc.Value.ToLocalTime)

                If (result.Success = False) AndAlso (result.Program.AttemptedRetries > 0) Then

                    lvi.SubItems(3).Text &= String.Format(StringTable.GetString58(), result.Program.AttemptedRetries, result.Program.Data.numberOfRetries)
                    lvi.SubItems(3).ForeColor = _errorColor

                Else
                    lvi.SubItems(3).ForeColor = _windowTextColor
                End If

            Else
                ' The placeholder text is written without resetting the colour, so any earlier red
                ' stays.
                lvi.SubItems(3).Text = StringTable.GetString52()
            End If

            ' Update the last download success.
            If result.Success Then
                ' Stamped with the time this handler runs, which is the same moment the guid
                ' overload records as the last attempt.
                lvi.SubItems(4).Text = CStr(Date.Now)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes the last-attempt cell. The success flag picks its colour: Nothing gives normal text
    ''' (attempt started), True gives forest green, False gives crimson.
    ''' </summary>
    Private Sub SetProgramLastDownload(ByVal guid As String, ByVal dateTime As Date, ByVal success As Boolean?)

        Dim lvi = LV_ProgramList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(item) item.Tag = guid)
        If lvi IsNot Nothing Then

            ' Update the last download attempt.
            lvi.SubItems(5).Text = dateTime.ToString()

            If success Is Nothing Then

                lvi.SubItems(5).ForeColor = _windowTextColor

            Else
                lvi.SubItems(5).ForeColor = If(success.Value, _attemptSucceededColor, _errorColor)
            End If

        End If

    End Sub

#End Region

#Region "Error Handling"

    Private Function IsCriticalError(ByVal errorCode As EvnoDexErrorCode) As Boolean
    End Function

    ''' <summary>
    ''' Builds the long, multi-line text for a message box. The settings and version texts include
    ''' the company name from assembly info, and any code not listed, including FileNotFoundError,
    ''' falls through to the generic text.
    ''' </summary>
    Private Shared Function GetErrorMessage(ByVal errorCode As EvnoDexErrorCode) As String

        Dim sb As New StringBuilder()

        If errorCode = EvnoDexErrorCode.SettingsError Then
            sb.AppendLine(StringTable.GetString59())
            sb.AppendLine(StringTable.GetString60())
            sb.AppendLine(StringTable.GetString61())
            sb.AppendLine()
            sb.AppendLine(StringTable.GetString62())
            sb.AppendLine(My.Application.Info.CompanyName & StringTable.GetString63())
            sb.Append(StringTable.GetString64())

        ElseIf errorCode = EvnoDexErrorCode.AppVersionError Then
            sb.AppendLine(StringTable.GetString65())
            sb.AppendLine(StringTable.GetString66())
            sb.AppendLine()
            sb.AppendLine(StringTable.GetString67() & My.Application.Info.CompanyName & StringTable.GetString68())
            sb.Append(StringTable.GetString69())

        ElseIf errorCode = EvnoDexErrorCode.APIError Then
            sb.AppendLine(StringTable.GetString70())
            sb.Append(StringTable.GetString71())

        ElseIf errorCode = EvnoDexErrorCode.AudioFormatError Then
            sb.AppendLine(StringTable.GetString72())

        ElseIf errorCode = EvnoDexErrorCode.NetworkError Then
            sb.AppendLine(StringTable.GetString73())

        Else
            sb.AppendLine(StringTable.GetString74())

        End If

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' One-line variant of GetErrorMessage; unlike the long form it has its own text for
    ''' FileNotFoundError.
    ''' </summary>
    Private Shared Function GetErrorMessageShort(ByVal errorCode As EvnoDexErrorCode) As String
        If errorCode = EvnoDexErrorCode.SettingsError Then
            Return StringTable.GetString75()
        ElseIf errorCode = EvnoDexErrorCode.AppVersionError Then
            Return StringTable.GetString76()
        ElseIf errorCode = EvnoDexErrorCode.APIError Then
            Return StringTable.GetString77()
        ElseIf errorCode = EvnoDexErrorCode.AudioFormatError Then
            Return StringTable.GetString78()
        ElseIf errorCode = EvnoDexErrorCode.FileNotFoundError Then
            Return StringTable.GetString79()
        ElseIf errorCode = EvnoDexErrorCode.NetworkError Then
            Return StringTable.GetString80()
        Else
            Return StringTable.GetString81()
        End If
    End Function

    ''' <summary>
    ''' A message box appears only when IsCriticalError returns True for the code.
    ''' </summary>
    Private Sub ShowErrorMessage(ByVal errorCode As EvnoDexErrorCode)

        If IsCriticalError(errorCode) Then

            MessageBox.Show(Me, GetErrorMessage(errorCode), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub

#End Region

#Region "Logging"

    ''' <summary>
    ''' The four Log wrappers differ only in the icon key they pass, so the icon shows the severity
    ''' in the log list.
    ''' </summary>
    Private Sub LogMessage(message As String)
        Log(StatusIconName, message)
    End Sub

    Private Sub LogSuccess(message As String)
        Log(SuccessIconName, message)
    End Sub

    Private Sub LogWarning(message As String)
        Log(WarningIconName, message)
    End Sub

    ''' <summary>
    ''' The error count is raised only when the log tab (index 1) is not already selected. With
    ''' error logging on, each error is also added as a tab-separated line to a file in the download
    ''' folder; AppendAllText creates the file if it is not there.
    ''' </summary>
    Private Sub LogError(message As String)
        ' If we're not currently watching the log, increment the error count.
        Log(ErrorIconName, message)
        If TabController1.SelectedIndex <> 1 Then _totalErrors += 1
        ' With the error log setting on, the error is also appended to a file in the download folder.
        If Updater.Configuration.Settings.LogErrors Then
            IO.File.AppendAllText(IO.Path.Combine(Updater.Configuration.Settings.DownloadPath, "EvnoDex Errors.log"),
                                  Date.Now.ToString() & vbTab & message & Environment.NewLine)
        End If
    End Sub

    ''' <summary>
    ''' Opening the log counts as having seen the errors, so the counter is cleared and UpdateUI
    ''' removes the badge and the View Errors link.
    ''' </summary>
    Private Sub TabController1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabController1.SelectedIndexChanged
        If TabController1.SelectedIndex = 1 Then
            ' User has switched to the log.
            _totalErrors = 0
            UpdateUI()
        End If
    End Sub

    ''' <summary>
    ''' New entries go in at the top, as the empty item text with icon, then time, then message. The
    ''' list holds at most 250: inserting the 251st entry removes the bottom (oldest) one, so the
    ''' count returns to 250.
    ''' </summary>
    Private Sub Log(ByVal imageKey As String, ByVal message As String)
        Dim lvi As New ListViewItem()
        lvi.SubItems.Add(Date.Now.ToString())
        lvi.SubItems.Add(message)
        lvi.ImageKey = imageKey
        LV_Logs.Items.Insert(0, lvi)
        If LV_Logs.Items.Count > 250 Then
            LV_Logs.Items.Item(LV_Logs.Items.Count - 1).Remove()
        End If
    End Sub

#End Region

#Region "Button Events"

    ''' <summary>
    ''' The same link either restarts a stopped downloader or stops a running download, matching the
    ''' text UpdateUI sets for each status.
    ''' </summary>
    Private Sub B_StopStartDownloader_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_StopStartDownloader.LinkClicked
        ' The link reads Start while the downloader is stopped.
        If _Downloader.Status = AudioDownloaderStatus.Stopped Then
            _Downloader.Start()
        Else
            _Downloader.StopDownloading()
        End If
    End Sub

    ''' <summary>
    ''' Selecting tab 1 raises SelectedIndexChanged, which also clears the error count.
    ''' </summary>
    Private Sub B_ViewErrors_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_ViewErrors.LinkClicked
        TabController1.SelectedIndex = 1
    End Sub

    Private Sub B_ReturnToProgramList_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_ReturnToProgramList.LinkClicked
        TabController1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The download folder path goes straight to OpenContentInSupportedApp, bypassing the link
    ''' scheme filter.
    ''' </summary>
    Private Sub B_OpenDownloadFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_OpenDownloadFolder.LinkClicked
        OpenContentInSupportedApp(Updater.Configuration.Settings.DownloadPath)
    End Sub

    ''' <summary>
    ''' Refuses unless the downloader is idle, and disables the link while the refresh is awaited.
    ''' Control returns to the UI thread after Await, so the result is handled on the UI thread.
    ''' </summary>
    Private Async Sub B_RefreshProgramList_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_RefreshProgramList.LinkClicked

        If _Downloader.Status <> AudioDownloaderStatus.IdleWait Then
            MessageBox.Show(StringTable.GetString84(), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Me.B_RefreshProgramList.Enabled = False

        Dim numberOfPrograms As Integer = 0

        ' Only InvalidOperationException is reported directly. Any other exception is logged and
        ' counts as a failed refresh, so the user sees the error message below.
        Try

            ' The returned count decides which message follows: positive means success and shows
            ' no dialog.
            numberOfPrograms = Await _Downloader.UpdateProgramListAsync()

        Catch ex As Exception

            ' An InvalidOperationException is shown as-is and leaves the count at 0, so the
            ' empty-list message below follows it.
            If TypeOf ex Is InvalidOperationException Then
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                LogError(ex.Message)
                numberOfPrograms = -1
            End If

        End Try

        ' Re-enabled whatever the outcome, including after a caught exception.
        Me.B_RefreshProgramList.Enabled = True

        ' A zero count covers both an empty list and a refresh refused as busy. A negative count is
        ' treated as an error reported by UpdateProgramListAsync or logged above.
        If numberOfPrograms = 0 Then

            MessageBox.Show(StringTable.GetString278(), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        ElseIf numberOfPrograms < 0 Then

            ' There was an error.
            MessageBox.Show(StringTable.GetString279(), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' The button text changes between the selected-items and all-programs wording to match what
    ''' B_DownloadNow_Click will do.
    ''' </summary>
    Private Sub LV_ProgramList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_ProgramList.SelectedIndexChanged
        If LV_ProgramList.SelectedItems.Count > 0 Then
            B_DownloadNow.Text = StringTable.GetString82()
        Else
            B_DownloadNow.Text = StringTable.GetString83()
        End If
    End Sub

    ''' <summary>
    ''' Refuses while the downloader is busy. Otherwise it asks for confirmation, replacing a
    ''' string-table marker in the prompt with the selection count, and downloads either the
    ''' selected guids or every program.
    ''' </summary>
    Private Sub B_DownloadNow_Click(sender As Object, e As EventArgs) Handles B_DownloadNow.Click

        If _Downloader.IsBusy Then
            MessageBox.Show(StringTable.GetString84(), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim numberOfPrograms As Integer = LV_ProgramList.SelectedItems.Count
        Dim message As String = StringTable.GetString85()

        If numberOfPrograms > 0 Then
            ' With three rows selected, the marker in the prompt is replaced by "3"; any answer
            ' other than Yes cancels.
            If MessageBox.Show(message.Replace(StringTable.GetString86(), CStr(numberOfPrograms)), My.Application.Info.Title, MessageBoxButtons.YesNo,
                               MessageBoxIcon.Exclamation) <> DialogResult.Yes Then

                Exit Sub

            End If

            ' Each row's guid is read from its Tag and passed to the downloader as a sequence of
            ' strings.
            _Downloader.Download(LV_ProgramList.SelectedItems.Cast(Of ListViewItem).Select(Function(item) CStr(item.Tag)))

        Else

            If MessageBox.Show(message.Replace(StringTable.GetString86(), StringTable.GetString87()), My.Application.Info.Title, MessageBoxButtons.YesNo,
                               MessageBoxIcon.Exclamation) <> DialogResult.Yes Then

                Exit Sub

            End If

            _Downloader.DownloadAll()

        End If

    End Sub

    ''' <summary>
    ''' Shared by the button and the menu item. Settings can only be edited while not busy; the
    ''' downloader is stopped around the dialog and restarted afterwards so it picks up the new path
    ''' and credentials.
    ''' </summary>
    Private Sub B_Settings_Click(sender As Object, e As EventArgs) Handles B_Settings.Click, M_Settings.Click

        If _Downloader.IsBusy Then

            ' Do not allow to change the settings as we are downloading.
            MessageBox.Show(StringTable.GetString88(), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub

        End If

        _Downloader.Stop()

        EditSettings()

        _Downloader.Start()

    End Sub

#End Region

#Region "System Tray"

    ''' <summary>
    ''' Flips visibility, and when showing a window that was minimized, restores it to normal size
    ''' so it is actually visible.
    ''' </summary>
    Private Sub ToggleVisibility(sender As Object, e As EventArgs) Handles M_ShowHide.MouseUp
        Me.Visible = Not Me.Visible
        If Me.WindowState = FormWindowState.Minimized AndAlso Me.Visible = True Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' Right clicks on the tray icon or menu item return early; any other button toggles the
    ''' window.
    ''' </summary>
    Private Sub ToggleTrayVisibility(sender As Object, e As MouseEventArgs) Handles M_ShowHide.MouseUp, TB_TrayIcon.MouseClick
        If e.Button = MouseButtons.Right Then Exit Sub
        ToggleVisibility(sender, New EventArgs())
    End Sub

#End Region

    ''' <summary>
    ''' Set by the exit menu items just before Application.Exit, so FormClosing goes to the
    ''' confirmation instead of hiding to the tray; it is reset when the user cancels that
    ''' confirmation.
    ''' </summary>
    Private _Exit As Boolean = False

#Region "Menu and System Tray"

    ''' <summary>
    ''' A user close without the exit flag is cancelled: the window is hidden and a tray balloon
    ''' shows for 2500 ms. Every other close, including the one from Application.Exit, asks for
    ''' confirmation first.
    ''' </summary>
    Private Sub F_Main_Close(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' CTRL + F4, X, alt + F4 on Windows. We need to minimise instead.
        If e.CloseReason = CloseReason.UserClosing AndAlso _Exit = False Then
            e.Cancel = True ' this prevents the form for being closed
            Me.Visible = False ' hides the form
            TB_TrayIcon.BalloonTipIcon = ToolTipIcon.Info
            TB_TrayIcon.BalloonTipTitle = StringTable.GetString89()
            TB_TrayIcon.BalloonTipText = StringTable.GetString90()
            TB_TrayIcon.ShowBalloonTip(2500)
            Exit Sub
        End If

        Dim sb As New StringBuilder()
        sb.AppendLine(StringTable.GetString91())
        sb.AppendLine()
        sb.AppendLine(StringTable.GetString92())

        ' Only a Yes answer lets the close continue; any other answer cancels it and clears the
        ' exit flag.
        Dim exitClicked As Boolean = (MessageBox.Show(Me, sb.ToString(), StringTable.GetString93(), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes)

        If Not exitClicked Then
            ' The user has selected to continue working, if the exit was from the menu system
            ' we need to set that flag back to false
            e.Cancel = True
            _Exit = False
            Exit Sub
        End If

        ' Get the downloader to stop.
        _Downloader.Stop()
        ' The tray icon is hidden before the form closes so it does not stay in the notification
        ' area.
        TB_TrayIcon.Visible = False

    End Sub

    ' Quit the program from the tray menu
    Private Sub M_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_Exit.Click
        ' The flag must be set before Application.Exit, which raises FormClosing straight away.
        _Exit = True
        Application.Exit()
    End Sub

#End Region

    ''' <summary>
    ''' The label text is used as the address, so updated support info from the update check changes
    ''' where it opens.
    ''' </summary>
    Private Sub OpenWebSite(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_About_WebSite.LinkClicked
        OpenLinkInSupportedApp(DirectCast(sender, LinkLabel).Text)
    End Sub

    Private Sub OpenContentAsMailTo(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_About_Email.LinkClicked
        ' The email text is put into a string-table format and then passes the same scheme check,
        ' so it opens only if the result parses as an absolute http, https or mailto address.
        OpenLinkInSupportedApp(String.Format(StringTable.GetString94(), DirectCast(sender, LinkLabel).Text))
    End Sub

    Private Sub OpenSupportSite(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_About_SupportSite.LinkClicked
        OpenLinkInSupportedApp(DirectCast(sender, LinkLabel).Text)
    End Sub

    ' Open a web or mail link; anything other than an absolute http, https or mailto address is ignored.
    Private Sub OpenLinkInSupportedApp(text As String)
        ' For example, a relative path or an ftp address fails the check and nothing is opened.
        Dim target As Uri = Nothing
        If Uri.TryCreate(text, UriKind.Absolute, target) AndAlso
           (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps OrElse target.Scheme = Uri.UriSchemeMailto) Then
            OpenContentInSupportedApp(target.AbsoluteUri)
        End If
    End Sub

#Region "System Tray Icon Menu"

    ' Show or hide the application from the system tray menu
    Private Sub M_ShowHide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_ShowHide.Click
        ' Toggles visibility only; unlike ToggleVisibility it does not restore a minimized window.
        Me.Visible = Not Me.Visible
    End Sub

    Private Sub M_File_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_File_Exit.Click
        ' Set that we can exit the application from the main menu (Check form closing)
        _Exit = True
        ' now close the application
        Application.Exit()
    End Sub

#End Region

    ''' <summary>
    ''' Hands the text to Process.Start as a file name, whether it is a folder or a URI. Disposing
    ''' the Process object at the end of Using releases the handle but leaves the started
    ''' application running.
    ''' </summary>
    Private Sub OpenContentInSupportedApp(text As String)
        ' if there is a supporting application run it
        Using CurrentProcess As New Process
            CurrentProcess.StartInfo.FileName = text
            CurrentProcess.Start()
        End Using
    End Sub

    ''' <summary>
    ''' Called both by the timer and directly with Nothing arguments when a clock label is clicked,
    ''' so the arguments are never used.
    ''' </summary>
    Private Sub ClockTimer_Tick(sender As Object, e As EventArgs) Handles ClockTimer.Tick

        ' When _useUtc is set, the clock shows UTC and UTC zone names. Otherwise it shows
        ' local time.
        Dim clockTime As Date = If(_useUtc, Date.UtcNow, Date.Now)
        Dim timeZone As TimeZoneInfo = If(_useUtc, TimeZoneInfo.Utc, TimeZoneInfo.Local)

        ' The zone name follows daylight saving for the displayed time; for UTC the standard name
        ' is always used, as UTC has no daylight time.
        Dim shortName As String = If(timeZone.IsDaylightSavingTime(clockTime), timeZone.DaylightName, timeZone.StandardName)

        ' The 12-hour or 24-hour format string is chosen by _use12Hour.
        Dim time As String = If(_use12Hour, clockTime.ToString(StringTable.GetString96()), clockTime.ToString(StringTable.GetString95()))

        L_CurrentTime.Text = time
        L_CurrentDate.Text = clockTime.ToString(StringTable.GetString97())
        L_CurrentTimeZone.Text = String.Format(StringTable.GetString98(), shortName)

        ' Skipped when the downloader was never created or has not refreshed yet, leaving the
        ' previous text in place.
        If _Downloader IsNot Nothing AndAlso _Downloader.LastProgramRefresh IsNot Nothing Then

            ' Only the largest non-zero unit is shown, with a singular substitution for 1: 1 day 5
            ' hours shows the day text only, and 45 minutes shows the minutes text. Under one
            ' minute a fixed string is used.
            Dim span As TimeSpan = Date.UtcNow - _Downloader.LastProgramRefresh.Value.ToUniversalTime()
            Dim lastRefresh As String = StringTable.GetString53()

            If span.Days > 0 Then
                lastRefresh = String.Format(StringTable.GetString99(), span.Days)
                If span.Days = 1 Then
                    lastRefresh = lastRefresh.Replace(StringTable.GetString101(), StringTable.GetString102())
                End If
            Else
                If span.Hours > 0 Then
                    lastRefresh = String.Format(StringTable.GetString103(), span.Hours)
                    If span.Hours = 1 Then
                        lastRefresh = lastRefresh.Replace(StringTable.GetString104(), StringTable.GetString105())
                    End If
                Else
                    If span.Minutes > 0 Then
                        lastRefresh = String.Format(StringTable.GetString106(), span.Minutes)
                        If span.Minutes = 1 Then
                            lastRefresh = lastRefresh.Replace(StringTable.GetString107(), StringTable.GetString108())
                        End If
                    Else
                        lastRefresh = StringTable.GetString109()
                    End If
                End If
            End If


            ' Next refresh.
            Dim nextScheduled As AudioProgram = _Downloader.GetNextScheduledProgram()
            ' Stays as the placeholder when no program is scheduled.
            Dim nextRefresh As String = StringTable.GetString53()

            If Not nextScheduled Is Nothing Then

                ' Time left until the earliest scheduled program. Two units are shown from days
                ' down to seconds, e.g. 1 day 3 hours uses the days-and-hours format with the day
                ' text made singular.
                Dim refreshSpan As TimeSpan = (nextScheduled.NextDownloadTimeUtc - Date.UtcNow).Value
                Dim days As String = refreshSpan.Days.ToString(StringTable.GetString57())
                Dim hours As String = refreshSpan.Hours.ToString(StringTable.GetString57())
                Dim minutes As String = refreshSpan.Minutes.ToString(StringTable.GetString57())
                Dim seconds As String = refreshSpan.Seconds.ToString(StringTable.GetString57())

                If days > 0 Then
                    nextRefresh = String.Format(StringTable.GetString110(), days, hours)
                    If days = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString101(), StringTable.GetString102())
                    If hours = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString104(), StringTable.GetString105())
                Else
                    If hours > 0 Then
                        nextRefresh = String.Format(StringTable.GetString111(), hours, minutes)
                        If hours = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString104(), StringTable.GetString105())
                        If minutes = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString107(), StringTable.GetString108())
                    Else
                        If minutes > 0 Then
                            nextRefresh = String.Format(StringTable.GetString112(), minutes)
                            If minutes = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString107(), StringTable.GetString108())
                        Else
                            nextRefresh = String.Format(StringTable.GetString113(), seconds)
                            If seconds = 1 Then nextRefresh = nextRefresh.Replace(StringTable.GetString114(), StringTable.GetString115())
                        End If
                    End If
                End If

            End If

            ' Combines the time since the last refresh and the time until the next download into
            ' one label.
            L_LastRefreshTime.Text = String.Format(StringTable.GetString116(), lastRefresh, nextRefresh)

        End If

        ' Uptime since the form was created, e.g. 26 h 3 min 10 s ago gives Days 1, Hours 2,
        ' Minutes 3, Seconds 10.
        Dim started As TimeSpan = Date.Now - _currentStarted

        L_ProgramStarted.Text = String.Format(StringTable.GetString117(), _currentStarted, started.Days, started.Hours, started.Minutes, started.Seconds)

        ClockTic += 1
        If ClockTic > 30 Then
            If ClockTimer.Interval = 1000 Then
                ClockTimer.Interval = 1
            Else
                ClockTimer.Interval = 1000
            End If
            ClockTic = 0
        End If

    End Sub

    Private ClockTic As Integer
    ''' <summary>
    ''' Starts from the culture check in Load; clicking the time label flips it.
    ''' </summary>
    Private _use12Hour As Boolean

#Region "Clock Options"

    ''' <summary>
    ''' Runs a tick straight away so the new format shows without waiting for the timer.
    ''' </summary>
    Private Sub L_CurrentTime_Click(sender As Object, e As EventArgs) Handles L_CurrentTime.Click
        ' Toggle between 24 and 12 hour.
        _use12Hour = Not _use12Hour
        ClockTimer_Tick(Nothing, Nothing)
    End Sub

    Private Sub L_CurrentDate_Click(sender As Object, e As EventArgs) Handles L_CurrentDate.Click
        ' Ignore for now.
    End Sub

    ''' <summary>
    ''' False by default, so the clock starts in local time.
    ''' </summary>
    Private _useUtc As Boolean
    Private Sub L_CurrentTimeZone_Click(sender As Object, e As EventArgs) Handles L_CurrentTimeZone.Click
        ' Toggle between local and utc.
        _useUtc = Not _useUtc
        ' Refreshes immediately so the clock and zone name switch at once.
        ClockTimer_Tick(Nothing, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Stops the timer before starting the async check so no second check starts while one is
    ''' running; OnCheckForUpdateCompleted restarts it.
    ''' </summary>
    Private Sub UpdateCheckTimer_Tick(sender As Object, e As EventArgs) Handles UpdateCheckTimer.Tick

        If _SoftwareUpdateChecker.TimeSinceLastUpdateCheck.TotalHours > 6 Then

            Me.UpdateCheckTimer.Stop()

            LogMessage(StringTable.GetString118())

            _SoftwareUpdateChecker.CheckForUpdatesAsync()

        End If

    End Sub

    ''' <summary>
    ''' Restarts the timer first, so checks continue whatever the outcome. On a transport error the
    ''' update warning panel is hidden; otherwise the result is logged and the download address and
    ''' support links are replaced with the values returned.
    ''' </summary>
    Private Sub OnCheckForUpdateCompleted(sender As Object, e As AsyncCompletedEventArgs, result As Updater.UpdateCheckResult) Handles _SoftwareUpdateChecker.VersionCheckCompleted

        ' Restart the timer.
        Me.UpdateCheckTimer.Start()

        If e.Error IsNot Nothing Then

            ' There was an error checking for updates.
            LogError(String.Format(StringTable.GetString119(), e.Error.Message))
            P_UpdateWarning.Visible = False

        Else

            ' A result can carry its own exception even when the async operation itself reported
            ' no error.
            If result.HasException Then
                LogError(String.Format(StringTable.GetString120(), result.Exception.Message))
            ElseIf VersionUtility.IsCurrentVersionOlder(_SoftwareUpdateChecker.LastVersionCheckResult) Then
                P_UpdateWarning.Visible = True
                LogMessage(String.Format(StringTable.GetString121(), _SoftwareUpdateChecker.LastVersionCheckResult))
            Else
                LogSuccess(StringTable.GetString122())
            End If

            ' Switch the support info.
            _downloadApiUrl = result.VersionInfo.api
            B_About_Phone.Text = result.SupportInfo.phone
            B_About_Email.Text = result.SupportInfo.email
            B_About_WebSite.Text = result.SupportInfo.website
            B_About_SupportSite.Text = result.SupportInfo.supportsite

        End If

    End Sub

    ''' <summary>
    ''' Starts from a string-table value and is replaced after each successful update check; it
    ''' opens only if it is an absolute http, https or mailto address.
    ''' </summary>
    Private _downloadApiUrl As String = StringTable.GetString24()

    ''' <summary>
    ''' Opens the current download address through the same scheme filter as the other links.
    ''' </summary>
    Private Sub B_VisitWebSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles B_VisitWebSite.LinkClicked
        OpenLinkInSupportedApp(_downloadApiUrl)
    End Sub

End Class
End Namespace
