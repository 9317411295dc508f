''' <summary>
''' Tests that LogFile reads chat-log files in steps, and that LogFormat builds its format string
''' and prefix width. Each test writes a uniquely named file into a per-instance temp directory that
''' Dispose deletes. The test then drains a LogFile through ReadAll, which calls ReadFile and
''' collects GetLogInfo results while HasNext holds. Reusing one LogFile across several ReadAll
''' calls checks that a later read returns only entries completed since the previous read.
''' LogFormatTests checks the composite format string from LogFormat.ToString and the DateTimeLength
''' that must match the formatted prefix.
''' </summary>
Public Class LogFileTests
    Implements IDisposable

    Private Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)
    ''' <summary>
    ''' The directory is created when the instance is built, so each test instance has its own
    ''' folder for Dispose to remove recursively.
    ''' </summary>
    Private ReadOnly _Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "logfiletests_" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_Dir, True)
    End Sub

    ''' <summary>
    ''' The bytes go through SJIS directly, and each call makes a new file, so two LogFile objects
    ''' in one test never share a file.
    ''' </summary>
    Private Function WriteLog(ByVal text As String) As String
        Dim file As String = Path.Combine(_Dir, "mhflog_" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllBytes(file, SJIS.GetBytes(text))
        Return file
    End Function

    ''' <summary>
    ''' ReadFile must run before HasNext and GetLogInfo; on a reused LogFile it yields only entries
    ''' after those already returned.
    ''' </summary>
    Private Shared Function ReadAll(ByVal lf As LogFile) As List(Of LogInfo)
        Dim list As New List(Of LogInfo)
        lf.ReadFile()
        While lf.HasNext
            list.Add(lf.GetLogInfo())
        End While
        Return list
    End Function

    <Fact>
    Public Sub Version2HeaderIsDetectedAndSkipped()
        ' Version 2 starts with a header line and a "-" line, then one tab-separated line per
        ' entry: time, channel, ID, name, two empty fields, contents.
        Dim path = WriteLog("MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0" & vbCrLf & "-" & vbCrLf &
                            "2026/12/15 03:10:40" & vbTab & "A" & vbTab & "ab12cd34" & vbTab & "ハンター" & vbTab & vbTab & vbTab & "こんにちは" & vbCrLf)
        Dim lf As New LogFile(path)
        Dim list = ReadAll(lf)
        Assert.Equal(2, lf.Version.Major)
        Assert.Single(list)
        Assert.Equal("ハンター", list(0).Name)
        Assert.Equal("こんにちは", list(0).Contents)
    End Sub

    <Fact>
    Public Sub Version1IsReadInPairs()
        ' Version 1 has no header, and each entry takes two lines: the tab-separated head, then
        ' the contents alone.
        Dim path = WriteLog("2026/12/15 03:10:40" & vbTab & "F" & vbTab & "ab12cd34" & vbTab & "ハンター" & vbCrLf & "いち" & vbCrLf &
                            "2026/12/15 03:10:41" & vbTab & "G" & vbTab & "ef56gh78" & vbTab & "ガンナー" & vbCrLf & "に" & vbCrLf)
        Dim lf As New LogFile(path)
        Dim list = ReadAll(lf)
        Assert.Equal(1, lf.Version.Major)
        Assert.Equal(2, list.Count)
        Assert.Equal(ChatType.G, list(1).ChatType)
        Assert.Equal("に", list(1).Contents)

        ' An entry whose second line is not written yet waits for it.
        File.AppendAllText(path, "2026/12/15 03:10:42" & vbTab & "H" & vbTab & "ij90kl12" & vbTab & "ランサー" & vbCrLf, SJIS)
        Assert.Empty(ReadAll(lf))
        File.AppendAllText(path, "さん" & vbCrLf, SJIS)
        list = ReadAll(lf)
        Assert.Single(list)
        Assert.Equal("ランサー", list(0).Name)
        Assert.Equal("さん", list(0).Contents)
    End Sub

    <Fact>
    Public Sub UnfinishedLastLineWaitsForTheNextRead()
        Dim head = "MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0" & vbCrLf & "-" & vbCrLf
        Dim line = "2026/12/15 03:10:40" & vbTab & "Q" & vbTab & "ab12cd34" & vbTab & "ハンター" & vbTab & vbTab & vbTab & "よろしく"
        ' Cutting at 25 characters ends the file at "Q", a tab and "ab1", with no line break (19
        ' for the time, then tab, "Q", tab), so no entry can be read yet.
        Dim path = WriteLog(head & line.Substring(0, 25))
        Dim lf As New LogFile(path)
        Assert.Empty(ReadAll(lf))

        ' The rest starts at "2cd34", so the entry is parsed once, whole.
        File.AppendAllText(path, line.Substring(25) & vbCrLf, SJIS)
        Dim list = ReadAll(lf)
        Assert.Single(list)
        Assert.Equal("よろしく", list(0).Contents)
    End Sub

    <Fact>
    Public Sub MalformedEntryThrowsUnlessIgnored()
        Dim text = "MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0" & vbCrLf & "-" & vbCrLf &
                   "broken line" & vbCrLf &
                   "2026/12/15 03:10:40" & vbTab & "A" & vbTab & "ab12cd34" & vbTab & "ハンター" & vbTab & vbTab & vbTab & "ok" & vbCrLf
        Dim strict As New LogFile(WriteLog(text))
        ' Without IgnoreError, the "broken line" entry makes the read throw.
        Assert.ThrowsAny(Of Exception)(Sub() ReadAll(strict))

        ' With IgnoreError, the broken entry stays in place as Nothing, so the good entry is still
        ' second.
        Dim lenient As New LogFile(WriteLog(text)) With {.IgnoreError = True}
        Dim list = ReadAll(lenient)
        Assert.Equal(2, list.Count)
        Assert.Null(list(0))
        Assert.Equal("ok", list(1).Contents)
    End Sub

    <Fact>
    Public Sub BadHeaderThrows()
        ' A header without its "Format Version" part already fails inside ReadFile, before any
        ' entry is read.
        Dim lf As New LogFile(WriteLog("MHF-FO ChatLog Start" & vbCrLf & "-" & vbCrLf))
        Assert.ThrowsAny(Of Exception)(Sub() lf.ReadFile())
    End Sub
End Class

Public Class LogFormatTests
    <Fact>
    Public Sub DefaultFormatShowsNameOrIdInThe14Column()
        ' In these strings, index 1 is the time and index 7 the name; with WithID the column
        ' switches to index 0, and NameWithID uses index 9 at width 22. ToString(True) drops the
        ' column.
        Dim lf As New LogFormat
        Assert.Equal("{1:yy/MM/dd HH:mm:ss} {7,-14} ", lf.ToString())
        lf.WithID = True
        Assert.Equal("{1:yy/MM/dd HH:mm:ss} {0,-14} ", lf.ToString())
        lf.IDFormatType = IDFormatType.NameWithID
        Assert.Equal("{1:yy/MM/dd HH:mm:ss} {9,-22} ", lf.ToString())
        Assert.Equal("{1:yy/MM/dd HH:mm:ss} ", lf.ToString(True))
    End Sub

    <Fact>
    Public Sub PartialDateAndTimeKeepTheirSeparators()
        Dim lf As New LogFormat With {.YearFormatType = YearFormatType.None, .SecondFormatType = SecondFormatType.None}
        ' Dropping the year and seconds keeps the "/" and ":" between the remaining parts.
        Assert.Equal("{1:MM/dd HH:mm} {7,-14} ", lf.ToString())
        lf.MonthFormatType = MonthFormatType.None
        lf.DayFormatType = DayFormatType.None
        lf.HourFormatType = HourFormatType.None
        lf.MinuteFormatType = MinuteFormatType.None
        Assert.Equal("{7,-14} ", lf.ToString())
    End Sub

    <Fact>
    Public Sub DateTimeLengthMatchesTheFormattedPrefix()
        Dim lf As New LogFormat With {.YearFormatType = YearFormatType.YYYY}
        ' Worked width: "2026/12/15 03:04:05" is 19, plus a space is 20, plus the name padded to
        ' 14 is 34, plus a space is 35. NameWithID's width of 22 gives 43, and YY removes two
        ' digits, giving 41.
        Dim prefix = String.Format(lf.ToString(), "id", New Date(2026, 12, 15, 3, 4, 5), "", "", "", "", "", "name", "", "")
        Assert.Equal(35, lf.DateTimeLength)
        Assert.Equal(prefix.Length, lf.DateTimeLength)
        lf.IDFormatType = IDFormatType.NameWithID
        Assert.Equal(43, lf.DateTimeLength)
        lf.YearFormatType = YearFormatType.YY
        Assert.Equal(41, lf.DateTimeLength)
    End Sub
End Class
