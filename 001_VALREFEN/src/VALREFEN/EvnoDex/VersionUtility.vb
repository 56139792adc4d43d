Namespace VALREFEN.EvnoDex
Public Class VersionUtility
    Friend Shared ReadOnly Property ApplicationVersion As Version
        Get
            Return My.Application.Info.Version
        End Get
    End Property

    ''' <summary>
    ''' Checks if the current application version is lower than the version specified
    ''' </summary>
    ''' <param name="version"></param>
    ''' <returns></returns>
    Friend Shared Function IsCurrentVersionOlder(ByVal version As Version) As Boolean
        ' Components are compared in order, and a missing build or revision counts as lower than
        ' zero, so 1.2 is older than 1.2.0.
        Return ApplicationVersion < version
    End Function
End Class
End Namespace
