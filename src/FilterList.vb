''' <summary>
''' A list of IFilter kept in ascending Priority order, because Add re-sorts after each insert.
''' Accept walks that order: the first Allow or Deny decides, and DoNothing passes to the next
''' filter. Clear keeps filters whose IsRegular is true and calls Reset on the rest before dropping
''' them. These are Overloads, so calls made through a List(Of IFilter) reference skip the sorting.
''' </summary>
Public Class FilterList
    Inherits List(Of IFilter)

    Private comparer As New FilterComparer

    Public Sub New()
        MyBase.New()

    End Sub

    Public Overloads Sub Add(item As IFilter)
        MyBase.Add(item)
        ' List.Sort is not stable, so filters with equal Priority may change relative order after
        ' each Add.
        MyBase.Sort(comparer)
    End Sub


    Public Overloads Sub Clear()
        'ここで正規表現フィルター関連の値がすべてクリアされて、
        'SortedList<String, FilterCollection>がClearされると困るため
        '特別な処理を行う。

        '正規表現フィルターを別の変数に退避し、
        'Clear後に復活させる。
        Dim buff As New List(Of IFilter)

        For Each filter As IFilter In Me
            If filter.IsRegular Then
                buff.Add(filter)
            Else
                filter.Reset()
            End If
        Next


        MyBase.Clear()
        ' AddRange skips the overloaded Add and does no re-sort. The kept filters were collected
        ' in sorted order, so the list stays ordered.
        MyBase.AddRange(buff)
    End Sub

    Public Function Accept(info As LogInfo) As Boolean
        For Each filter As IFilter In Me
            Select Case filter.Accept(info)
                Case FilterResult.Allow
                    Return True
                Case FilterResult.Deny
                    Return False
            End Select
        Next

        ' An empty list, or one where every filter returns DoNothing, accepts the entry.
        Return True
    End Function

    Private Class FilterComparer
        Implements IComparer(Of IFilter)

        Public Function Compare(x As IFilter, y As IFilter) As Integer _
            Implements IComparer(Of IFilter).Compare

            ' For example, priorities 10 and 50 give -1, so the priority-10 filter is checked
            ' first.
            If x.Priority = y.Priority Then
                Return 0
            ElseIf x.Priority < y.Priority Then
                Return -1
            Else
                Return 1
            End If
        End Function
    End Class

End Class
