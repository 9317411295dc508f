''' <summary>
''' Drives GrepDialog and OpenLogDialog over Shift-JIS log files in a temp folder, and checks
''' HotKeyMap lookups. Each instance makes its own folder in the constructor, and Dispose deletes it
''' with its contents. WriteLog fills the folder, and ReadEntries parses a file back the way the
''' viewer lists it, so a grep hit's position can be checked against the entry it lands on.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "dialogtests_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_Dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_Dir, True)
    End Sub

    Private Sub WriteLog(ByVal name As String, ByVal ParamArray lines() As String)
        ' Code page 932 is Shift-JIS, and every line, the last included, ends in CRLF.
        File.WriteAllText(Path.Combine(_Dir, name), String.Join(vbCrLf, lines) & vbCrLf, Encoding.GetEncoding(932))
    End Sub

    ''' <summary>The entries as the viewer's list holds them: the parsed ones, in file order.</summary>
    Private Function ReadEntries(ByVal name As String) As List(Of LogInfo)
        ' Entries that GetLogInfo returns as Nothing are dropped, so list indexes count parsed
        ' entries only, as the malformed line in mhflog_2.txt needs.
        Dim log As New LogFile(Path.Combine(_Dir, name)) With {.IgnoreError = True}
        log.ReadFile()
        Dim list As New List(Of LogInfo)
        While log.HasNext
            Dim inf As LogInfo = log.GetLogInfo
            If inf IsNot Nothing Then list.Add(inf)
        End While
        Return list
    End Function

    <Fact>
    Public Sub GrepFindsTextInBothVersionsAndLandsOnTheEntry()
        WriteLog("mhflog_1.txt",
                 "2026/12/15 03:10:31" & vbTab & "A" & vbTab & "ID1" & vbTab & "はんたー",
                 "こんにちは",
                 "2026/12/15 03:10:32" & vbTab & "G" & vbTab & "ID2" & vbTab & "もんすたー",
                 "探し物はここ")
        ' Version 2, with a malformed entry ahead of the hit.
        WriteLog("mhflog_2.txt",
                 "MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0",
                 "",
                 "壊れた行",
                 "2026/12/15 03:11:00" & vbTab & "P" & vbTab & "ID1" & vbTab & LogInfo.DefaultMyName & vbTab & "ID3" & vbTab & "あいて" & vbTab & "やあ",
                 "2026/12/15 03:11:05" & vbTab & "A" & vbTab & "ID3" & vbTab & "あいて" & vbTab & "" & vbTab & "" & vbTab & "探し物です")

        Dim hits As New List(Of KeyValuePair(Of String, Integer))
        Using dlg As New GrepDialog With {.Path = _Dir}
            ' Each Open click raises ResultClick with the file name and a position, kept in order.
            AddHandler dlg.ResultClick, Sub(f As String, p As Integer) hits.Add(New KeyValuePair(Of String, Integer)(f, p))
            dlg.Show()
            dlg.Controls("TextSearch").Text = "探し物"
            DirectCast(dlg.Controls("ButtonSearch"), Button).PerformClick()
            Dim lv As ListView = DirectCast(dlg.Controls("ListView1"), ListView)
            For Each item As ListViewItem In lv.Items
                item.Selected = True
                DirectCast(dlg.Controls("ButtonOpen"), Button).PerformClick()
            Next
        End Using

        ' There is one hit per file, with mhflog_1.txt ahead of mhflog_2.txt.
        Assert.Equal({"mhflog_1.txt", "mhflog_2.txt"}, hits.Select(Function(h) h.Key).ToArray)
        For Each h In hits
            ' Form1.GrepResultClicked opens the file at entry CInt(pos / 2 - 1).
            Dim entry As LogInfo = ReadEntries(h.Key)(CInt(h.Value / 2 - 1))
            Assert.Contains("探し物", entry.Contents)
        Next
    End Sub

    Private Function OpenLog(ByVal index As Integer) As OpenLogDialog
        Dim dlg As New OpenLogDialog With {.Path = _Dir}
        dlg.Show()
        Dim lv As ListView = DirectCast(dlg.Controls("ListView1"), ListView)
        Assert.Equal({"mhflog_a.txt", "mhflog_b.txt"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
        lv.Items(index).Selected = True
        DirectCast(dlg.Controls("ButtonOpen"), Button).PerformClick()
        Return dlg
    End Function

    <Fact>
    Public Sub OpenLogDialogListsNewestFirstAndMarksItActive()
        WriteLog("mhflog_b.txt", "old")
        WriteLog("mhflog_a.txt", "new")
        ' The write times are set after both files exist, so the order comes from these dates, and
        ' mhflog_a.txt is the newer one.
        File.SetLastWriteTime(Path.Combine(_Dir, "mhflog_b.txt"), New Date(2020, 1, 1))
        File.SetLastWriteTime(Path.Combine(_Dir, "mhflog_a.txt"), New Date(2021, 1, 1))

        Dim newest As OpenLogDialog = OpenLog(0)
        ' Picking the first, newest file marks it as the active log, while the older one is not.
        Assert.True(newest.IsActiveLog)
        Assert.Equal(Path.Combine(_Dir, "mhflog_a.txt"), newest.FileName)
        Dim older As OpenLogDialog = OpenLog(1)
        Assert.False(older.IsActiveLog)
        Assert.Equal(Path.Combine(_Dir, "mhflog_b.txt"), older.FileName)
    End Sub

    <Fact>
    Public Sub HotKeyMapMapsHotkeysAndRefusesOthers()
        Dim map As New HotKeyMap
        Assert.Equal("F5", map(Keys.F5))
        Assert.Equal("7", map(Keys.D7))
        Assert.Equal("Q", map(Keys.Q))
        ' ShiftKey has no entry, and the indexer throws as a Dictionary does.
        Assert.Throws(Of KeyNotFoundException)(Function() map(Keys.ShiftKey))
    End Sub
End Class
