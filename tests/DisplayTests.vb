''' <summary>
''' Checks what RtfFormatter renders and how RichTextBoxEX keeps its caret and scroll. Each test
''' loads the RTF into a box on a shown form and reads text, colours and positions back. V2 builds
''' version 2 entries that all share one timestamp, which the box shows as Stamp.
''' </summary>
Public Class DisplayTests

    Private Const Stamp As String = "26/12/15 03:10:31 "

    Private Shared Function V2(type As String, id As String, name As String, toId As String, toName As String, contents As String) As LogInfo
        ' The field order is time, type, ID, name, target ID, target name, contents.
        Return New LogInfo(String.Join(vbTab, "2026/12/15 03:10:31", type, id, name, toId, toName, contents))
    End Function

    ''' <summary>A box on a shown form, as in the main window.</summary>
    Private Shared Function ShowBox(f As Form) As RichTextBoxEX
        ' WordWrap is off so each entry stays one line of the box and line indexes match entries.
        Dim box As New RichTextBoxEX With {.Size = New Size(300, 200), .WordWrap = False}
        f.Controls.Add(box)
        f.Show()
        Return box
    End Function

    Private Shared Function LineColor(box As RichTextBoxEX, line As Integer) As Integer
        ' The colour of a line is read from its first character.
        box.Select(box.GetFirstCharIndexFromLine(line), 1)
        Return box.SelectionColor.ToArgb
    End Function

    <Fact>
    Public Sub InsertedLinesCarryTheirColourAndFormattedText()
        Dim list As New LogInfoList
        list.Add(V2("F", "ME01", "自分", "", "", "こんにちは"))
        list.Add(V2("A", "ID02", "とても長い名前のキャラ", "", "", "PT募集中"))
        list.Add(V2("SYSTEM", "", "", "", "", "接続しました"))
        ' The target ID ME01 is an own character, so the target shows as [自分]. The braces and
        ' backslash are RTF control characters that must come through as text.
        list.Add(V2("P", "ID03", "相手", "ME01", LogInfo.DefaultMyName, "{やあ}\"))
        list.Add(V2("G", "ID04", "仲間", "", "", "緊急です"))
        Dim colors As New ColorConfig
        Dim fmt As New RtfFormatter(list)
        fmt.SetColorConfig(colors)
        fmt.SetMyCharacters(New CharacterList From {New Character("ME01", "")})
        fmt.SetKeyword(New List(Of Keyword) From {
            New Keyword With {.Keys = New List(Of String) From {"募集"}},
            New Keyword With {.Keys = New List(Of String) From {"緊急"}, .UseOwnColor = True, .ForeColor = Color.Red}})

        ' The keyword line with ColorConfig's colours: black on its background colour.
        Assert.Contains("{\colortbl ;\red0\green0\blue0;\red176\green196\blue222;}", fmt.Item(1))
        Assert.Contains("\cf1\highlight2 ", fmt.Item(1))
        Assert.Contains("\highlight0 ", fmt.Item(4))

        Using f As New Form
            Dim box As RichTextBoxEX = ShowBox(f)
            For i As Integer = 0 To list.Count - 1
                box.SelectionStart = box.TextLength
                box.SelectedRtf = fmt.Item(i)
            Next
            ' The name field is 14 half-width columns, with a full-width character counting as
            ' two. 自分 takes 4 plus 10 spaces, [システム] takes 10 plus 4, and the 11-character name is
            ' cut to 7 characters, 14 columns, with no padding.
            Assert.Equal({Stamp & "自分" & Space(10) & " こんにちは",
                          Stamp & "とても長い名前 PT募集中",
                          Stamp & "[システム]" & Space(4) & " 接続しました",
                          Stamp & "相手" & Space(10) & " >> [自分]: {やあ}\",
                          Stamp & "仲間" & Space(10) & " 緊急です", ""}, box.Text.Split(ControlChars.Lf))
            Assert.Equal(colors.ChatColorSelfF.ToArgb, LineColor(box, 0))
            ' The keyword line is black even though it is an A line, as the colour table asserted
            ' above sets.
            Assert.Equal(Color.Black.ToArgb, LineColor(box, 1))
            Assert.Equal(colors.ChatColorSystem.ToArgb, LineColor(box, 2))
            Assert.Equal(colors.ChatColorP.ToArgb, LineColor(box, 3))
            Assert.Equal(Color.Red.ToArgb, LineColor(box, 4))

            ' A line inserted at the top is a line of its own, with the caret after it.
            box.SelectionStart = 0
            box.SelectionLength = 0
            box.SelectedRtf = fmt.Item(2)
            ' The inserted line is Stamp plus [システム], four spaces, a space and 接続しました, 17
            ' characters, plus its line break, hence Stamp.Length + 18.
            Assert.Equal(Stamp.Length + 18, box.SelectionStart)
            Assert.Equal(6, box.GetLineFromCharIndex(box.TextLength))
            Assert.Equal(Stamp & "自分" & Space(10) & " こんにちは", box.Lines(1))
        End Using
    End Sub

    <Fact>
    Public Sub WholeLogReadsBackInBothSortOrders()
        Dim list As New LogInfoList
        list.Add(V2("A", "ID01", "ハンター", "", "", "一行目"))
        list.Add(V2("G", "ID02", "Guild", "", "", "hidden"))
        list.Add(V2("Q", "", "", "", "", "パーティに参加しました"))
        ' A filtered entry is left out of the RTF, so only two lines come back.
        list(1).isFiltered = True
        Dim fmt As New RtfFormatter(list)
        Dim first As String = Stamp & "ハンター" & Space(6) & " 一行目"
        Dim notice As String = Stamp & Space(14) & " パーティに参加しました"

        Using f As New Form
            Dim box As RichTextBoxEX = ShowBox(f)
            box.Rtf = fmt.RTF
            Assert.Equal({first, notice, ""}, box.Text.Split(ControlChars.Lf))

            list.SortType = SortType.DescendingOrder
            ' With NameWithID the name becomes ハンター(ID01), 14 columns wide, and the field widens
            ' to 22. That gives 8 spaces after the name and 22 spaces for the notice with no name.
            fmt.LogFormat.IDFormatType = IDFormatType.NameWithID
            fmt.LogFormat.WithID = True
            box.Rtf = fmt.RTF
            Assert.Equal({Stamp & Space(22) & " パーティに参加しました",
                          Stamp & "ハンター(ID01)" & Space(8) & " 一行目", ""}, box.Text.Split(ControlChars.Lf))
        End Using
    End Sub

    <Fact>
    Public Sub CaretAndScrollSurviveRewritingTheText()
        Dim rtf As New StringBuilder("{\rtf1\ansi{\fonttbl{\f0 IPAGothic;}}\f0\fs18 ")
        For i As Integer = 0 To 99
            rtf.Append("line " & i & "\par ")
        Next
        rtf.Append("}")

        Using f As New Form
            Dim box As RichTextBoxEX = ShowBox(f)
            box.Rtf = rtf.ToString()
            box.SetPosition(New Point(0, 1000))
            Assert.Equal(New Point(0, 100), box.GetPosition())
            Assert.Equal(0, box.GetVScrollPositionFromBottom())
            box.SetPosition(New Point(2, 50))
            Assert.Equal(50, box.GetCurrentLineNumber())
            Assert.True(box.GetVScrollPositionFromTop() > 0)

            ' As the main window rewrites the text: caret first, then the scroll.
            Dim p As Point = box.GetPosition()
            Dim s As Point = box.GetScrollPosition()
            box.Rtf = rtf.ToString()
            box.SetPosition(New Point(0, 0))
            Assert.Equal(0, box.GetVScrollPositionFromTop())
            box.SetPosition(p)
            box.SetScrollPosition(s)
            Assert.Equal(New Point(2, 50), box.GetPosition())
            Assert.Equal(s, box.GetScrollPosition())
        End Using
    End Sub

End Class
