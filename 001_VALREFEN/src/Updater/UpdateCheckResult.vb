' Holds one update check's outcome: the fetched support and version info, or the exception that
' replaced them.
Namespace Updater
Class UpdateCheckResult
    Public ReadOnly Property HasException As Boolean
        Get
            Return Exception IsNot Nothing
        End Get
    End Property

    Public Property Exception As Exception = Nothing
    Public Property SupportInfo As VALREFEN.EvnoDex.Models.APISupportInfo
    Public Property VersionInfo As VALREFEN.EvnoDex.Models.APIVersionInfo
End Class
End Namespace
