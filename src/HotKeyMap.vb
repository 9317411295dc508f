''' <summary>
''' The keys that can be chosen as the activation hotkey, with the text shown for each.
''' </summary>
''' <remarks>Modifier keys are not in the map; they are chosen with their own check boxes.</remarks>
Public Class HotKeyMap

    Private _Map As New Dictionary(Of Keys, String)

    Public Sub New()
        For k As Keys = Keys.A To Keys.Z
            _Map.Add(k, k.ToString)
        Next
        For i As Integer = 0 To 9
            _Map.Add(Keys.D0 + i, CStr(i))
            _Map.Add(Keys.NumPad0 + i, "NumPad" & i)
        Next
        For i As Integer = 0 To 11
            _Map.Add(Keys.F1 + i, "F" & (i + 1))
        Next
        _Map.Add(Keys.Tab, "Tab")
        _Map.Add(Keys.Space, "Space")
        _Map.Add(Keys.Insert, "Insert")
        _Map.Add(Keys.Delete, "Delete")
        _Map.Add(Keys.Home, "Home")
        _Map.Add(Keys.End, "End")
        _Map.Add(Keys.PageUp, "PageUp")
        _Map.Add(Keys.PageDown, "PageDown")
        _Map.Add(Keys.Left, "←")
        _Map.Add(Keys.Up, "↑")
        _Map.Add(Keys.Right, "→")
        _Map.Add(Keys.Down, "↓")
        _Map.Add(Keys.Pause, "Pause")
    End Sub

    ''' <summary>
    ''' The text shown for the key.
    ''' </summary>
    ''' <exception cref="KeyNotFoundException">The key cannot be a hotkey.</exception>
    Default Public ReadOnly Property Item(ByVal key As Keys) As String
        Get
            Return _Map(key)
        End Get
    End Property
End Class
