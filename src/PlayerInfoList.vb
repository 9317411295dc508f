''' <summary>
''' The speakers of a log, keyed by their Character (ID and name).
''' </summary>
Public Class PlayerInfoList
    Inherits Dictionary(Of Character, PlayerInfo)

    ''' <summary>
    ''' The first speaker with this ID under a real name: entries still carrying
    ''' LogInfo.DefaultMyName are skipped, since the caller looks for the player's real name.
    ''' Nothing when there is none, or when the ID is empty.
    ''' </summary>
    Public Function GetPlayerInfoByID(ByVal id As String) As PlayerInfo
        If id = "" Then Return Nothing
        For Each p As PlayerInfo In Me.Values
            If p.ID = id AndAlso p.Name <> LogInfo.DefaultMyName Then Return p
        Next
        Return Nothing
    End Function

End Class
