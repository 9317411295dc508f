''' <summary>
''' Tests how LogInfo parses version 1, version 2 and mail entries, and how LogInfoList filters,
''' maps shown lines to positions, exports and counts speakers. WriteLog joins the given lines with
''' CRLF into a temp file, and ReadAll drains a fresh LogFile over it. V2 builds a LogInfo straight
''' from a version 2 line without any file. LogInfo.PartnerList is shared state that one test sets
''' and that stays set for later tests. Filter tests depend on the order of AddFilter, Add,
''' RemoveFilter, ReapplyFilter and Clear, because flags are set on entries as they are added.
''' </summary>
Public Class LogModelTests
    Implements IDisposable

    Private Shared ReadOnly SJis As Encoding = Encoding.GetEncoding(932)
    ''' <summary>
    ''' T holds the time field and its tab, which every entry line begins with.
    ''' </summary>
    Private Const T As String = "2026/12/15 03:10:31" & vbTab
    Private ReadOnly _Dir As String = Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "logmodeltests_" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_Dir, True)
    End Sub

    Private Function WriteLog(ParamArray lines() As String) As String
        Dim path As String = IO.Path.Combine(_Dir, "mhflog_" & Guid.NewGuid().ToString("N") & ".txt")
        ' The closing CRLF completes the last line, since LogFile holds back an unfinished last
        ' line.
        File.WriteAllText(path, String.Join(vbCrLf, lines) & vbCrLf, SJis)
        Return path
    End Function

    Private Shared Function ReadAll(path As String, ignoreError As Boolean) As List(Of LogInfo)
        Dim lf As New LogFile(path) With {.IgnoreError = ignoreError}
        lf.ReadFile()
        Dim result As New List(Of LogInfo)
        While lf.HasNext
            result.Add(lf.GetLogInfo())
        End While
        Return result
    End Function

    Private Shared Function V2(type As String, id As String, name As String, contents As String) As LogInfo
        ' The fields are time, channel, ID, name, then the two fields that P lines use for the
        ' recipient ID and name, then the contents.
        Return New LogInfo(String.Join(vbTab, "2026/12/15 03:10:31", type, id, name, "", "", contents))
    End Function

    <Fact>
    Public Sub Version2LinesAreParsedThroughLogFile()
        ' Registering PT01 as a partner is what makes the F entry from PT01 count as an NPC below;
        ' the assignment persists because the member is shared.
        LogInfo.PartnerList = New CharacterList From {New Character("PT01", "")}
        Dim me_ As String = LogInfo.DefaultMyName
        ' Contents run to the end of the line, so the tab inside "やあ" and "タブ" survives in
        ' received.Contents.
        Dim logs = ReadAll(WriteLog("MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0", "",
            T & "P" & vbTab & "ME01" & vbTab & me_ & vbTab & "FR01" & vbTab & "フレンド" & vbTab & "こんにちは",
            T & "P" & vbTab & "FR01" & vbTab & "フレンド" & vbTab & "ME01" & vbTab & me_ & vbTab & "やあ" & vbTab & "タブ",
            T & "Q" & vbTab & vbTab & vbTab & vbTab & vbTab & "パーティに参加しました",
            T & "SYSTEM" & vbTab & vbTab & vbTab & vbTab & vbTab & "接続しました",
            T & "A" & vbTab & vbTab & "受付嬢" & vbTab & vbTab & vbTab & "ようこそ",
            T & "F" & vbTab & "PT01" & vbTab & "相棒" & vbTab & vbTab & vbTab & "はい"), False)

        Assert.Equal(6, logs.Count)
        Dim sent = logs(0), received = logs(1), notice = logs(2), sys = logs(3), npc = logs(4), partner = logs(5)
        Assert.Equal(New Date(2026, 12, 15, 3, 10, 31), sent.Time)
        Assert.Equal(ChatType.P, sent.ChatType)
        ' A P line sent under DefaultMyName is a Send, and one whose recipient name is
        ' DefaultMyName is a Receive.
        Assert.Equal(PrivateMessageType.Send, sent.PrivateMessageType)
        Assert.Equal("ME01", sent.ID)
        Assert.Equal("フレンド", sent.ToName)
        Assert.Equal("こんにちは", sent.Contents)
        Assert.Equal(PrivateMessageType.Receive, received.PrivateMessageType)
        Assert.Equal(me_, received.ToName)
        Assert.Equal("やあ" & vbTab & "タブ", received.Contents)

        ' A Q line with no ID or name is a message and not an NPC, while a P line is not a
        ' message.
        Assert.True(notice.IsMessage)
        Assert.False(notice.isNpc)
        Assert.False(sent.IsMessage)

        Assert.Equal(ChatType.SYSTEM, sys.ChatType)
        ' A SYSTEM line with empty fields gets the default system character instead.
        Assert.Equal(New Character(LogInfo.DefaultSystemID, LogInfo.DefaultSystemName), sys.Character)
        Assert.False(sys.IsMessage)
        Assert.False(sys.isNpc)

        ' An entry with a name but no ID counts as an NPC, as does a partner ID; a player's P line
        ' does not.
        Assert.True(npc.isNpc)
        Assert.True(partner.isNpc)
        Assert.False(received.isNpc)
    End Sub

    <Fact>
    Public Sub Version1PairsAndShortMail()
        ' The second head line has empty ID and name fields, and its entry reads as a message.
        Dim logs = ReadAll(WriteLog(T & "G" & vbTab & "AB12" & vbTab & "ハンター", "集会所へ",
                                    T & "A" & vbTab & vbTab, "メンテナンスのお知らせ"), False)
        Assert.Equal(2, logs.Count)
        Assert.Equal(ChatType.G, logs(0).ChatType)
        Assert.Equal(New Character("AB12", "ハンター"), logs(0).Character)
        Assert.Equal("集会所へ", logs(0).Contents)
        Assert.True(logs(1).IsMessage)

        ' The five-argument constructor makes mail: ChatType M, with both the subject and body in
        ' Contents.
        Dim mail As New LogInfo("2026/12/15 04:00:00", "AB12", "ハンター", "件名", "本文")
        Assert.Equal(ChatType.M, mail.ChatType)
        Assert.Equal(New Date(2026, 12, 15, 4, 0, 0), mail.Time)
        Assert.Equal("ハンター", mail.Name)
        Assert.Contains("件名", mail.Contents)
        Assert.Contains("本文", mail.Contents)
        Assert.False(mail.IsMessage)
    End Sub

    <Fact>
    Public Sub MalformedLineThrowsUnlessIgnored()
        ' Three bad entries follow the header: missing fields, an impossible date and time, and
        ' the unknown channel "X".
        Dim path = WriteLog("MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0", "",
                            T & "A" & vbTab & "AB12" & vbTab & "ハンター",
                            "2026/13/45 99:99:99" & vbTab & "A" & vbTab & vbTab & vbTab & vbTab & vbTab & "x",
                            T & "X" & vbTab & vbTab & vbTab & vbTab & vbTab & "x",
                            T & "F" & vbTab & "AB12" & vbTab & "ハンター" & vbTab & vbTab & vbTab & "ok")
        Assert.ThrowsAny(Of Exception)(Function() ReadAll(path, False))

        Dim logs = ReadAll(path, True)
        Assert.Equal(4, logs.Count)
        ' Under IgnoreError, each bad entry becomes Nothing at its own place.
        Assert.True(logs.Take(3).All(Function(l) l Is Nothing))
        Assert.Equal("ok", logs(3).Contents)
    End Sub

    <Fact>
    Public Sub AllowFiltersWinAndNameFilterIsEmptiedByClear()
        Dim list As New LogInfoList
        Dim friendFilter As New FriendsChatFilter With {.FriendCharacters = New CharacterList From {New Character("FR01", "")}}
        Dim nameFilter As New CharacterNameFilter With {.Characters = New CharacterList From {New Character("NG01", "迷惑")}}
        ' Area, party and at-code filters hide entries, the name filter hides NG01, and the
        ' friend, my-character and party-join filters keep entries shown even over the hiding
        ' filters.
        For Each f As IFilter In New IFilter() {New AreaChatFilter, New PartyChatFilter, New AtCodeFilter, New PartyJoinChatFilter,
                                                New MyChatFilter With {.MyCharacters = New CharacterList From {New Character("ME01", "")}},
                                                friendFilter, nameFilter}
            list.AddFilter(f)
        Next
        Dim friendA = V2("A", "FR01", "フレンド", "hi")
        Dim otherA = V2("A", "XX01", "他人", "hi")
        Dim join = V2("Q", "", "", "パーティに参加しました")
        Dim partyTalk = V2("Q", "XX01", "他人", "hi")
        Dim atCode = V2("F", "XX01", "他人", "@dice")
        Dim myAtCode = V2("F", "ME01", "自分", "@dice")
        Dim toMe = New LogInfo(String.Join(vbTab, "2026/12/15 03:10:31", "A", "XX01", "他人", "ME01", "", "hi"))
        Dim blocked = V2("F", "NG01", "迷惑", "hi")
        For Each inf In {friendA, otherA, join, partyTalk, atCode, myAtCode, toMe, blocked}
            list.Add(inf)
        Next
        ' Expected results: friendA is kept by FR01; otherA and partyTalk are hidden by channel;
        ' atCode is hidden, but the same text from ME01 is kept; toMe's only link to an allow
        ' filter is its recipient ME01; blocked is hidden by name.
        Assert.False(friendA.isFiltered)
        Assert.True(otherA.isFiltered)
        Assert.False(join.isFiltered)
        Assert.True(partyTalk.isFiltered)
        Assert.True(atCode.isFiltered)
        Assert.False(myAtCode.isFiltered)
        Assert.False(toMe.isFiltered)
        Assert.True(blocked.isFiltered)

        ' ReapplyFilter recomputes flags on entries already in the list, so friendA becomes hidden
        ' once its allow filter is gone.
        list.RemoveFilter(friendFilter)
        list.ReapplyFilter()
        Assert.True(friendA.isFiltered)
        list.AddFilter(friendFilter)

        ' Clear empties the entries, PlayerList and the name filter's Characters, but registered
        ' filters stay, so blocked is shown when re-added.
        list.Clear()
        Assert.Empty(list)
        Assert.Empty(list.PlayerList)
        Assert.Empty(nameFilter.Characters)
        ' The regular friend filter stays; the name filter is gone.
        list.AddFilter(New AreaChatFilter)
        For Each inf In {blocked, otherA, friendA}
            list.Add(inf)
        Next
        Assert.False(blocked.isFiltered)
        Assert.True(otherA.isFiltered)
        Assert.False(friendA.isFiltered)
    End Sub

    Private Shared Function MappingList(sortType As SortType) As LogInfoList
        ' Positions 0..4; position 1 and 4 are filtered (channel A).
        Dim list As New LogInfoList With {.SortType = sortType}
        list.AddFilter(New AreaChatFilter)
        For Each type In {"F", "A", "G", "Q", "A"}
            list.Add(V2(type, "AB12", "ハンター", type))
        Next
        Return list
    End Function

    <Fact>
    Public Sub ShownLinesMapToPositionsInBothOrders()
        Dim asc = MappingList(SortType.AscendingOrder)
        ' Ascending shows positions 0, 2 and 3, and an index past them returns 5, the total count.
        ' Positions 1 and 4 map to the next shown index (1, then 3), and 5 maps to 3. One filtered
        ' entry (position 1) comes before position 3.
        Assert.Equal({0, 2, 3, 5, 5}, Enumerable.Range(0, 5).Select(Function(i) asc.GetPositionFromIndex(i)).ToArray())
        Assert.Equal({0, 1, 1, 2, 3, 3}, Enumerable.Range(0, 6).Select(Function(p) asc.GetIndexFromPosition(p)).ToArray())
        Assert.Equal(1, asc.GetCountBefore(True, 3))

        Dim desc = MappingList(SortType.DescendingOrder)
        ' Descending shows Q, G, F (positions 3, 2, 0), so position 0 maps to index 2 and
        ' positions 3 and 4 map to index 0.
        Assert.Equal({3, 2, 0, 5}, Enumerable.Range(0, 4).Select(Function(i) desc.GetPositionFromIndex(i)).ToArray())
        Assert.Equal({2, 2, 1, 0, 0, 3}, Enumerable.Range(0, 6).Select(Function(p) desc.GetIndexFromPosition(p)).ToArray())
        Assert.Equal(1, desc.GetCountBefore(True, 2))

        Dim path = IO.Path.Combine(_Dir, "export.txt")
        ' The export keeps only shown entries in display order, written as time, channel, name and
        ' contents, without the ID.
        desc.SaveToFile(path)
        Assert.Equal({"2026/12/15 03:10:31" & vbTab & "Q" & vbTab & "ハンター" & vbTab & "Q",
                      "2026/12/15 03:10:31" & vbTab & "G" & vbTab & "ハンター" & vbTab & "G",
                      "2026/12/15 03:10:31" & vbTab & "F" & vbTab & "ハンター" & vbTab & "F"},
                     File.ReadAllLines(path, SJis))
    End Sub

    <Fact>
    Public Sub SpeakersAreCounted()
        Dim list As New LogInfoList
        list.Add(V2("A", "AB12", "ハンター", "1"))
        list.Add(V2("F", "AB12", "ハンター", "2"))
        list.Add(V2("Q", "", "", "notice"))
        list.Add(V2("SYSTEM", "", "", "system"))
        ' AB12 speaks twice; the Q and SYSTEM lines add no player; the P line counts under its
        ' sender ME01 with DefaultMyName, giving two players.
        list.Add(New LogInfo(String.Join(vbTab, "2026/12/15 03:10:31", "P", "ME01", LogInfo.DefaultMyName, "AB12", "ハンター", "3")))
        Assert.Equal(2, list.PlayerList.Count)
        Assert.Equal(2, list.PlayerList(New Character("AB12", "ハンター")).Count)
        Assert.Equal(1, list.PlayerList(New Character("ME01", LogInfo.DefaultMyName)).Count)
        Assert.Equal("ハンター", list.PlayerList.GetPlayerInfoByID("AB12").Name)
        ' The placeholder entry is not the player's real name.
        Assert.Null(list.PlayerList.GetPlayerInfoByID("ME01"))
    End Sub
End Class
