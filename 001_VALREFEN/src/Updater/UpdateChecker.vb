' Runs an update check on a background worker and reports it through the VersionCheckCompleted
' event. The worker thread only calls the API and packs the outcome, or its exception, into an
' UpdateCheckResult. The completion handler then stamps the check time, stores the parsed latest
' version when there was no error, and raises the event with the same exception and result.
Namespace Updater
Class UpdateChecker
    ''' <summary>
    ''' This far-past start value keeps TimeSinceLastUpdateCheck large until a first check
    ''' completes.
    ''' </summary>
    Private lastCheck As DateTime = #1/1/2000#

    Public ReadOnly Property TimeSinceLastUpdateCheck As TimeSpan
        Get
            Return DateTime.Now - lastCheck
        End Get
    End Property

    Public ReadOnly Property TimeOfLastUpdateCheck As DateTime
        Get
            Return lastCheck
        End Get
    End Property

    ''' <summary>
    ''' This starting version is parsed from a string table entry and stays until a successful check
    ''' replaces it.
    ''' </summary>
    Private m_lastVersion As Version = Version.Parse(EncodedStrings.StringTable.GetString274())
    Public Property LastVersionCheckResult As Version
        Get
            Return m_lastVersion
        End Get
        Private Set(ByVal value As Version)
            m_lastVersion = value
        End Set
    End Property

    Friend Event VersionCheckCompleted As UpdateCheckCompletedHandler

    Public Sub New()
    End Sub


    Friend Sub CheckForUpdatesAsync()
        Dim worker As New System.ComponentModel.BackgroundWorker
        AddHandler worker.DoWork, AddressOf Worker_DoWork
        AddHandler worker.RunWorkerCompleted, AddressOf Worker_RunWorkerCompleted
        worker.RunWorkerAsync()
    End Sub


    Private Sub Worker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        e.Result = CheckForUpdateInternal()
    End Sub

    Private Sub Worker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        lastCheck = DateTime.Now
        Dim result As UpdateCheckResult = DirectCast(e.Result, UpdateCheckResult)
        If Not result.HasException Then
            LastVersionCheckResult = Version.Parse(result.VersionInfo.version)
        End If
        RaiseEvent VersionCheckCompleted(Me, New ComponentModel.AsyncCompletedEventArgs(result.Exception, False, Nothing), result)
    End Sub

    Private Shared Function CheckForUpdateInternal() As UpdateCheckResult
        Try
            ' Exceptions from either call are stored in the result instead of escaping the worker,
            ' so the completion handler sees them through HasException.
            Return New UpdateCheckResult() With {.SupportInfo = VALREFEN.EvnoDex.Models.EvnoDexAPI.GetSupportInfo(), .VersionInfo = VALREFEN.EvnoDex.Models.EvnoDexAPI.GetLatestVersion()}
        Catch ex As Exception
            Return New UpdateCheckResult() With {.Exception = ex}
        End Try
    End Function

    Friend Delegate Sub UpdateCheckCompletedHandler(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs, result As UpdateCheckResult)

End Class
End Namespace
