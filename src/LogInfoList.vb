Imports System.IO
Imports System.Text

''' <summary>
''' The entries of the open log in file order, with the filters that mark them and the speakers.
''' </summary>
''' <remarks>
''' The shown lines are the entries that are not filtered, in the sort order: AscendingOrder shows
''' them in file order from the top, DescendingOrder the newest at the top. A shown line past the
''' last one maps to the position Count.
''' </remarks>
Public Class LogInfoList
    Inherits List(Of LogInfo)

    Private _Filters As New FilterList

    Private _SortType As SortType = SortType.AscendingOrder
    ''' <summary>表示順</summary>
    Public Property SortType() As SortType
        Get
            Return _SortType
        End Get
        Set(ByVal value As SortType)
            _SortType = value
        End Set
    End Property

    Private _PlayerList As New PlayerInfoList
    ''' <summary>発言者と発言数</summary>
    Public ReadOnly Property PlayerList() As PlayerInfoList
        Get
            Return _PlayerList
        End Get
    End Property

    ''' <summary>
    ''' The entry at a list position; Nothing for a position past the last entry (Count, as
    ''' GetPositionFromIndex gives for a line below the last one).
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As LogInfo
        Get
            If index >= Count Then Return Nothing
            Return MyBase.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Marks the entry through the filters and counts its speaker. Notices and SYSTEM lines have
    ''' no speaker.
    ''' </summary>
    Public Overloads Sub Add(ByVal inf As LogInfo)
        inf.isFiltered = Not _Filters.Accept(inf)
        MyBase.Add(inf)
        If inf.IsMessage OrElse inf.ChatType = ChatType.SYSTEM Then Return
        Dim p As PlayerInfo = Nothing
        If Not _PlayerList.TryGetValue(inf.Character, p) Then
            p = New PlayerInfo(inf.ID, inf.Name)
            _PlayerList.Add(inf.Character, p)
        End If
        p.Count += 1
    End Sub

    ''' <summary>
    ''' Empties the entries and the speakers. FilterList.Clear keeps the regular filters and
    ''' resets and removes the others.
    ''' </summary>
    Public Overloads Sub Clear()
        MyBase.Clear()
        _PlayerList.Clear()
        _Filters.Clear()
    End Sub

    ''' <summary>
    ''' A filter already in the list is not added twice, so RemoveFilter always takes it out.
    ''' ReapplyFilter marks the entries again.
    ''' </summary>
    Public Sub AddFilter(ByVal filter As IFilter)
        If Not _Filters.Contains(filter) Then _Filters.Add(filter)
    End Sub

    Public Sub RemoveFilter(ByVal filter As IFilter)
        _Filters.Remove(filter)
    End Sub

    ''' <summary>
    ''' Marks every entry again through the current filters.
    ''' </summary>
    Public Sub ReapplyFilter()
        For Each inf As LogInfo In Me
            inf.isFiltered = Not _Filters.Accept(inf)
        Next
    End Sub

    ''' <summary>
    ''' The list positions in the order the lines are shown.
    ''' </summary>
    Friend Iterator Function ShownOrder() As IEnumerable(Of Integer)
        If SortType = SortType.DescendingOrder Then
            For i As Integer = Count - 1 To 0 Step -1
                Yield i
            Next
        Else
            For i As Integer = 0 To Count - 1
                Yield i
            Next
        End If
    End Function

    ''' <summary>
    ''' The list position of a shown line; Count when the line is past the last shown one.
    ''' </summary>
    Public Function GetPositionFromIndex(ByVal index As Integer) As Integer
        Dim line As Integer = 0
        For Each i As Integer In ShownOrder()
            If Not Item(i).isFiltered Then
                If line = index Then Return i
                line += 1
            End If
        Next
        Return Count
    End Function

    ''' <summary>
    ''' The shown line of a list position: the number of shown entries before it in the shown
    ''' order. A filtered entry gives the line of the next shown one.
    ''' </summary>
    Public Function GetIndexFromPosition(ByVal pos As Integer) As Integer
        Return GetCountBefore(False, pos)
    End Function

    ''' <summary>
    ''' The number of entries whose isFiltered is the given value ahead of the position in the
    ''' shown order (above it in the text box).
    ''' </summary>
    Public Function GetCountBefore(ByVal isFiltered As Boolean, ByVal pos As Integer) As Integer
        Dim n As Integer = 0
        For Each i As Integer In ShownOrder()
            If i = pos Then Exit For
            If Item(i).isFiltered = isFiltered Then n += 1
        Next
        Return n
    End Function

    ''' <summary>
    ''' Writes the shown lines in the shown order, Shift_JIS with CR LF, one line an entry:
    ''' "yyyy/MM/dd HH:mm:ss" TAB TYPE TAB NAME TAB CONTENTS.
    ''' </summary>
    Public Sub SaveToFile(ByVal path As String)
        Using sw As New StreamWriter(path, False, Encoding.GetEncoding(932))
            sw.NewLine = ControlChars.CrLf
            For Each i As Integer In ShownOrder()
                Dim inf As LogInfo = Item(i)
                If inf.isFiltered Then Continue For
                sw.WriteLine(String.Join(vbTab, inf.Time.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), inf.ChatType.ToString(), inf.Name, inf.Contents))
            Next
        End Using
    End Sub

End Class
