''' <summary>
''' Checks the settings types without a form. A sample LogViewerConfig is saved to a temp file and
''' loaded back, and it is also cloned and then changed. Keyword matching and CharacterComparer
''' lookups are traced on Japanese text. NewKeyword and SampleConfig build new objects on each call,
''' so the tests share no state.
''' </summary>
Public Class ConfigTests

    ''' <summary>
    ''' Keys are always added, but the AND and NOT lists are only filled when given, so
    ''' NewKeyword(keys) leaves them as a new Keyword has them.
    ''' </summary>
    Private Shared Function NewKeyword(ByVal keys As String(), Optional ByVal andKeys As String() = Nothing, Optional ByVal notKeys As String() = Nothing) As Keyword
        Dim k As New Keyword
        k.Keys.AddRange(keys)
        If andKeys IsNot Nothing Then k.AndKeys.AddRange(andKeys)
        If notKeys IsNot Nothing Then k.NotKeys.AddRange(notKeys)
        Return k
    End Function

    Private Shared Function SampleConfig() As LogViewerConfig
        Dim c As New LogViewerConfig
        c.Character.MyCharacters.Add(New Character("AB12CD34", "自分"))
        ' The friend has only a name and the partner only an ID, so the round trip covers a
        ' character with either part blank.
        c.Character.FriendCharacters.Add(New Character("", "友達"))
        c.Character.PartnerCharacters.Add(New Character("PT000001", ""))
        Dim k = NewKeyword({"狩り", "クエ"}, {"募集"}, {"終了"})
        k.UseOwnColor = True
        k.ForeColor = Color.FromArgb(10, 20, 30)
        k.IgnoreWidth = True
        c.Keyword.Keywords.Add(k)
        c.Keyword.Keywords.Add(NewKeyword({"only"}))
        ' The voice entry is keyed by a name-only character, and the round trip test later finds
        ' it with a character that also has an ID.
        c.Bouyomi.VoiceDictionary.Add(New Character("", "友達"), New TalkTaskParameter With {.vType = VoiceType.Male1, .iSpeed = 120, .iVolume = 80})
        c.Color.ChatColorA = Color.FromArgb(1, 2, 3)
        c.Font = New Font("ＭＳ Ｐゴシック", 12)
        c.UpdateInterval = 5000
        Return c
    End Function

    <Fact>
    Public Sub SettingsFileKeepsWhatWasSaved()
        Dim path = IO.Path.GetTempFileName()
        Try
            Dim saved = SampleConfig()
            saved.SaveToFile(path)
            Dim loaded = LogViewerConfig.Load(path)

            ' xUnit compares the lists item by item with Equals, so these pass only if Character
            ' and Keyword compare by contents rather than by reference.
            Assert.Equal(saved.Character.MyCharacters, loaded.Character.MyCharacters)
            Assert.Equal(saved.Character.FriendCharacters, loaded.Character.FriendCharacters)
            Assert.Equal(saved.Character.PartnerCharacters, loaded.Character.PartnerCharacters)
            Assert.Equal(saved.Keyword.Keywords, loaded.Keyword.Keywords)
            Dim k = loaded.Keyword.Keywords(0)
            ' Colours are compared by ToArgb because Color equality also weighs whether a colour
            ' is named or known, which need not survive a save.
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb, k.ForeColor.ToArgb)
            ' BackColor was never set, so it must come back as Color.Empty, not as a concrete
            ' colour.
            Assert.True(k.BackColor.IsEmpty)
            Assert.True(loaded.Keyword.Keywords(1).ForeColor.IsEmpty)
            Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, loaded.Color.ChatColorA.ToArgb)
            ' Kept by the name asked for, even where another face stands in for it.
            Assert.Equal("ＭＳ Ｐゴシック", loaded.FontName)
            Assert.Equal(12.0F, loaded.Font.Size)
            Assert.Equal(5000, loaded.UpdateInterval)

            ' Form1 rebuilds the voice dictionary with CharacterComparer before it looks lines up.
            Dim voices As New SerializableDictionary(Of Character, TalkTaskParameter)(loaded.Bouyomi.VoiceDictionary, New CharacterComparer)
            Dim p As TalkTaskParameter = Nothing
            Assert.True(voices.TryGetValue(New Character("FR000001", "友達"), p))
            Assert.Equal(New TalkTaskParameter With {.vType = VoiceType.Male1, .iSpeed = 120, .iVolume = 80}, p)
            ' iTone was never set on the saved parameter, so this checks that the unset tone comes
            ' back as -1.
            Assert.Equal(-1, p.iTone)
        Finally
            IO.File.Delete(path)
        End Try

        ' The file was deleted in Finally, so Load gets a missing path and must return the
        ' defaults: Top -1, a 2000 interval and no keywords.
        Dim defaults = LogViewerConfig.Load(path)
        Assert.Equal(-1, defaults.Top)
        Assert.Equal(2000, defaults.UpdateInterval)
        Assert.Empty(defaults.Keyword.Keywords)
    End Sub

    <Fact>
    Public Sub CloneSharesNoListWithTheOriginal()
        Dim original = SampleConfig()
        Dim copy = CType(original.Clone, LogViewerConfig)

        Assert.NotSame(original.Character.MyCharacters, copy.Character.MyCharacters)
        Assert.NotSame(original.Character.FriendCharacters, copy.Character.FriendCharacters)
        Assert.NotSame(original.Character.PartnerCharacters, copy.Character.PartnerCharacters)
        Assert.NotSame(original.Keyword.Keywords, copy.Keyword.Keywords)
        Assert.NotSame(original.Keyword.Keywords(0), copy.Keyword.Keywords(0))
        Assert.NotSame(original.Keyword.Keywords(0).Keys, copy.Keyword.Keywords(0).Keys)
        Assert.NotSame(original.Bouyomi.VoiceDictionary, copy.Bouyomi.VoiceDictionary)
        Assert.NotSame(original.Key.ActivateKey, copy.Key.ActivateKey)
        ' OptionDialog compares its cloned baseline with the dialog's result item by item.
        Assert.Equal(original.Keyword.Keywords, copy.Keyword.Keywords)
        Assert.Equal(original.Key.ActivateKey, copy.Key.ActivateKey)

        ' Each change hits a different depth: a top-level list, the Keys list nested in a Keyword,
        ' and a flag in Sound. The original must keep one character, two keys and isPlayableA
        ' False.
        copy.Character.MyCharacters.Clear()
        copy.Keyword.Keywords(0).Keys.Add("追加")
        copy.Sound.isPlayableA = True
        Assert.Single(original.Character.MyCharacters)
        Assert.Equal(2, original.Keyword.Keywords(0).Keys.Count)
        Assert.False(original.Sound.isPlayableA)
        ' After the extra key the keywords differ, so Keyword equality takes the Keys contents
        ' into account.
        Assert.NotEqual(original.Keyword.Keywords(0), copy.Keyword.Keywords(0))
    End Sub

    <Fact>
    Public Sub KeywordNeedsAKeyEveryAndKeyAndNoNotKey()
        Dim k = NewKeyword({"狩り", "クエ"}, {"募集", "HR"}, {"終了"})
        ' 狩り is present, both AND keys 募集 and HR are present and 終了 is absent, so this matches,
        ' and the next line matches through クエ. 狩り募集 lacks HR, the fourth line has the NOT key 終了,
        ' 採取募集 HR has no key, and an empty Keyword matches nothing.
        Assert.True(k.Match("狩り募集 HR100以上").Success)
        Assert.True(k.Match("HRクエ募集").Success)
        Assert.False(k.Match("狩り募集").Success)
        Assert.False(k.Match("狩り募集 HR 終了").Success)
        Assert.False(k.Match("採取募集 HR").Success)
        Assert.False(New Keyword().Match("何でも").Success)
    End Sub

    <Theory>
    <InlineData("abc", "xABCx", "Case")>
    <InlineData("ｔｅｓｔ", "TEST", "Case Width")>
    <InlineData("かたな", "カタナ", "Kana")>
    <InlineData("ABC1", "ＡＢＣ１", "Width")>
    <InlineData("ガンス", "ｶﾞﾝｽ", "Width")>
    <InlineData("がんす", "ｶﾞﾝｽ", "Kana Width")>
    Public Sub KeywordIgnoreOptions(ByVal key As String, ByVal text As String, ByVal options As String)
        ' Each row first fails with the options as a new Keyword has them, then matches once the
        ' options named in the third column are on. For example, ｔｅｓｔ against TEST needs both case
        ' and width.
        Dim k = NewKeyword({key})
        Assert.False(k.Match(text).Success)
        k.IgnoreCase = options.Contains("Case")
        k.IgnoreKanaType = options.Contains("Kana")
        k.IgnoreWidth = options.Contains("Width")
        Assert.True(k.Match(text).Success)

        ' The options hold for AND and NOT keys as well.
        Dim withAnd = CType(k.Clone, Keyword)
        ' The main key becomes x, which "x" & text always holds, so the match turns only on the
        ' original key as an AND key and then as a NOT key.
        withAnd.Keys(0) = "x"
        withAnd.AndKeys.Add(key)
        Assert.True(withAnd.Match("x" & text).Success)
        withAnd.NotKeys.Add(key)
        Assert.False(withAnd.Match("x" & text).Success)
    End Sub

    <Fact>
    Public Sub CharacterComparerMatchesByIdOrByName()
        Dim voices As New SerializableDictionary(Of Character, TalkTaskParameter)(New CharacterComparer)
        Dim byName As New TalkTaskParameter With {.iTone = 90}
        Dim byId As New TalkTaskParameter With {.iTone = 110}
        voices.Add(New Character("", "名前だけ"), byName)
        voices.Add(New Character("ID000001", ""), byId)

        Dim p As TalkTaskParameter = Nothing
        ' The stored key has no ID, so the name decides and ZZ999999 still finds it.
        Assert.True(voices.TryGetValue(New Character("ZZ999999", "名前だけ"), p))
        Assert.Same(byName, p)
        ' Both sides have ID000001, so the differing name 別名 does not matter.
        Assert.True(voices.TryGetValue(New Character("ID000001", "別名"), p))
        Assert.Same(byId, p)
        ' Both have an ID, so the ID decides even when the names agree.
        Dim c As New Character("ID000002", "名前だけ")
        Assert.False(c.NearlyEquals(New Character("ID000003", "名前だけ")))
        Assert.False(voices.TryGetValue(New Character("ID000002", ""), p))
        ' Two characters with neither ID nor name are not nearly equal.
        Assert.False(New Character("", "").NearlyEquals(New Character("", "")))
    End Sub
End Class
