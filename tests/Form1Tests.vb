Imports System.Reflection

' Forms are made on the runner's threads: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window's work, as the program joins it: a shown Form1 over an install dir
''' in a temp folder, driven through its controls.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own install dir under the temp folder, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly _Inst As String = Path.Combine(Path.GetTempPath(), "form1tests_" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The log sits in the install dir's チャットログ folder, and NewLogThatTheGameStartsIsSwitchedTo
    ''' writes a later-dated mhflog file beside it.
    ''' </summary>
    Private ReadOnly _Log As String = Path.Combine(_Inst, "チャットログ", "mhflog_20261215.txt")
    ''' <summary>The settings file beside the program, where Form1 saves.</summary>
    Private ReadOnly _Cfg As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "mhf_logview.cfg")
    ''' <summary>
    ''' This is the window a test started, kept so Dispose can close it if the test left it open.
    ''' </summary>
    Private _Form As Form1
    ''' <summary>
    ''' Used for reflection into non-public instance members: the controls' protected event raisers
    ''' and Form1's own tray members.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_Inst, "チャットログ"))
        ' ShortMailThatArrivesIsShownAsALine writes its mail files into this folder.
        Directory.CreateDirectory(Path.Combine(_Inst, "ショートメール"))
        ' Tests that read _Cfg back must see only what this test's Form1 saved, so a file left by
        ' an earlier test is removed first and again in Dispose.
        File.Delete(_Cfg)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tray exit already disposes the window, so Close runs only on a form still open.
        If _Form IsNot Nothing AndAlso Not _Form.IsDisposed Then _Form.Close()
        Directory.Delete(_Inst, True)
        File.Delete(_Cfg)
    End Sub

    Private Shared Function Entry(type As String, id As String, name As String, contents As String, Optional toId As String = "", Optional toName As String = "") As String
        ' This follows the order of a version 2 line: the target ID and name come before the
        ' contents even though they are the optional parameters.
        Return String.Join(vbTab, "2026/12/15 03:10:31", type, id, name, toId, toName, contents)
    End Function

    Private Sub Append(ParamArray lines() As String)
        ' It appends rather than overwrites, so the same helper builds the log and grows it after
        ' the window has read it.
        File.AppendAllText(_Log, String.Join(vbCrLf, lines) & vbCrLf, Encoding.GetEncoding(932))
    End Sub

    ''' <summary>A version 2 log: the header, the skipped second line, then the entries.</summary>
    Private Sub WriteLog(ParamArray entries() As String)
        Append("MHF-FO ChatLog Start 2026/12/15 03:10:31 Format Version 2.0.0", "")
        Append(entries)
    End Sub

    ''' <summary>Settings that show no message box: no registry, the temp install dir.</summary>
    Private Function NewConfig() As LogViewerConfig
        ' AutoLoadActiveLog and IsAutoWatch are off, so a test shows a log only through Open and
        ' watches the file only when it turns IsAutoWatch on.
        Return New LogViewerConfig With {.IsReadRegistry = False, .InstallDirPath = _Inst, .AutoLoadActiveLog = False, .IsAutoWatch = False, .CanStartUpNext = True}
    End Function

    ''' <summary>Shows the window (Form1_Load runs) with the settings given.</summary>
    Private Function Start(cfg As LogViewerConfig) As Form1
        ' Config is set before Show so Form1_Load runs with these settings.
        _Form = New Form1 With {.Config = cfg}
        _Form.Show()
        ' The pause lets the messages queued by Show and the load run before the test drives the
        ' window.
        Pump(50)
        Return _Form
    End Function

    ''' <summary>Starts the window with the log shown.</summary>
    Private Function Open(Optional cfg As LogViewerConfig = Nothing) As Form1
        Start(If(cfg, NewConfig())).OpenLogFile(_Log, -1)
        Pump(50)
        Return _Form
    End Function

    ''' <summary>
    ''' Runs the message loop on the test thread every 10 ms until done holds, so timers and watcher
    ''' events handled on the UI thread can fire. The condition is checked before each pump, and
    ''' False means timeout ms passed first.
    ''' </summary>
    Private Shared Function PumpUntil(done As Func(Of Boolean), Optional timeout As Integer = 3000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do Until done()
            If sw.ElapsedMilliseconds > timeout Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Private Shared Sub Pump(ms As Integer)
        ' The condition never holds, so this always waits the full ms while pumping.
        PumpUntil(Function() False, ms)
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog of type T: a timer started before the call finds it once it is
    ''' shown and hands it to answer.
    ''' </summary>
    Private Shared Sub Answer(Of T As Form)(answer As Action(Of T))
        ' A Forms timer ticks on this thread, inside the dialog's own modal loop, so the answer
        ' runs while the click that opened the dialog has not yet returned. That is why the timer
        ' must be started before the click.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   If dlg Is Nothing OrElse Not dlg.Visible Then Return
                                   ' The timer is disposed before answer runs, so a slow answer
                                   ' that pumps messages cannot be entered a second time.
                                   timer.Dispose()
                                   answer(dlg)
                               End Sub
        timer.Start()
    End Sub

    Private Function Lines() As String()
        ' Drops empty lines, such as the one after the last line break, so the length counts shown
        ' entries.
        Return _Form.RichTextBox1.Lines.Where(Function(l) l <> "").ToArray
    End Function

    <Fact>
    Public Sub StartRestoresThePlaceAndTrayExitSavesIt()
        ' The file is saved inside the install dir so Dispose removes it.
        Dim saved As String = Path.Combine(_Inst, "saved.cfg")
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.Top = 40 : cfg.Left = 30 : cfg.Width = 500 : cfg.Height = 350
        cfg.SaveToFile(saved)
        Dim f As Form1 = Start(LogViewerConfig.Load(saved))
        Assert.Equal(New Point(30, 40), f.Location)
        Assert.Equal(New Size(500, 350), f.Size)
        ' The install dir of the settings, with the separator that the paths are built on.
        Assert.Equal(_Inst & Path.DirectorySeparatorChar, f.instDirName)

        f.Location = New Point(60, 70)
        f.Size = New Size(420, 300)
        ' Tray exit closes and disposes the window and saves its place to _Cfg beside the program.
        f.TrayMenuExit.PerformClick()
        Assert.True(f.IsDisposed)
        Dim closed As LogViewerConfig = LogViewerConfig.Load(_Cfg)
        ' Top is the Y and Left the X of the location 60, 70.
        Assert.Equal({70, 60, 420, 300}, {closed.Top, closed.Left, closed.Width, closed.Height})
    End Sub

    <Fact>
    Public Sub OpenShowsTheLinesWithTheOwnNameAndColour()
        ' The P line is spoken by ME01 under the placeholder name DefaultMyName, to ID02.
        WriteLog(Entry("F", "ME01", "はんたー", "こんにちは"),
                 Entry("P", "ME01", LogInfo.DefaultMyName, "やあ", "ID02", "あいて"),
                 Entry("G", "ID02", "あいて", "元気?"))
        Dim cfg As LogViewerConfig = NewConfig()
        ' Registering ME01 under はんたー makes its lines own lines: the placeholder is shown as that
        ' name and the F line takes ChatColorSelfF.
        cfg.Character.MyCharacters.Add(New Character("ME01", "はんたー"))
        Dim f As Form1 = Open(cfg)
        Dim shown() As String = Lines()
        Assert.Equal(3, shown.Length)
        Assert.StartsWith("26/12/15 03:10:31 はんたー", shown(0))
        Assert.Contains("はんたー", shown(1))
        Assert.DoesNotContain(LogInfo.DefaultMyName, shown(1))
        f.RichTextBox1.Select(f.RichTextBox1.GetFirstCharIndexFromLine(0), 1)
        Assert.Equal(cfg.Color.ChatColorSelfF.ToArgb, f.RichTextBox1.SelectionColor.ToArgb)
    End Sub

    <Fact>
    Public Sub RefreshAddsTheNewLines()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
        Dim f As Form1 = Open()
        Append(Entry("F", "ID01", "はんたー", "二行目"))
        f.ToolButtonRefresh.PerformClick()
        Assert.Equal(2, Lines().Length)
        Assert.Contains("二行目", Lines()(1))

        ' A line that can't be read fails its refresh, not the ones after it.
        Append("こわれた行")
        ' The bare text line has no fields and makes the refresh throw, and PerformClick lets the
        ' exception through.
        Assert.ThrowsAny(Of Exception)(Sub() f.ToolButtonRefresh.PerformClick())
        Append(Entry("F", "ID01", "はんたー", "三行目"))
        f.ToolButtonRefresh.PerformClick()
        ' There are three lines: the broken line is never shown, and the next refresh reads past
        ' it without throwing again.
        Assert.Equal(3, Lines().Length)
    End Sub

    ''' <summary>Through the file watcher alone, or with the forced update timer as well.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub WatchingShowsAppendedLines(forceUpdate As Boolean)
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.IsAutoWatch = True
        cfg.IsForceUpdate = forceUpdate
        ' A 100 ms interval lets the forced update timer fire well inside the pump timeout.
        cfg.UpdateInterval = 100
        Dim f As Form1 = Open(cfg)
        ' IsAutoWatch turns the watch button on when the log is opened.
        Assert.True(f.ToolButtonFileWatch.Checked)
        Append(Entry("F", "ID01", "はんたー", "二行目"))
        ' The change reaches the window only through the message loop, so the test pumps until the
        ' second line appears.
        Assert.True(PumpUntil(Function() Lines().Length = 2))
        Assert.Contains("二行目", Lines()(1))
    End Sub

    <Fact>
    Public Sub ShortMailThatArrivesIsShownAsALine()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.IsAutoWatch = True
        Open(cfg)
        ' A mail file holds the time, sender ID, name, subject and body, one per line, and is
        ' shown as a line with 【subject】body.
        File.WriteAllText(Path.Combine(_Inst, "ショートメール", "mail1.txt"), String.Join(vbCrLf, "2026/12/15 03:11:00", "ID02", "あいて", "件名", "本文") & vbCrLf, Encoding.GetEncoding(932))
        Assert.True(PumpUntil(Function() Lines().Length = 2))
        Assert.Contains("【件名】本文", Lines()(1))

        ' A mail whose last lines come a little later, then one that stays empty.
        Dim mail2 As String = Path.Combine(_Inst, "ショートメール", "mail2.txt")
        File.WriteAllText(mail2, String.Join(vbCrLf, "2026/12/15 03:12:00", "ID02", "あいて") & vbCrLf, Encoding.GetEncoding(932))
        ' The subject and body are appended 300 ms later from another thread, and the test passes
        ' only if the mail is then shown with both.
        Threading.Tasks.Task.Run(Sub()
                                     Threading.Thread.Sleep(300)
                                     File.AppendAllText(mail2, "件名2" & vbCrLf & "本文2" & vbCrLf, Encoding.GetEncoding(932))
                                 End Sub)
        Assert.True(PumpUntil(Function() Lines().Length = 3))
        Assert.Contains("【件名2】本文2", Lines()(2))
        File.WriteAllText(Path.Combine(_Inst, "ショートメール", "mail3.txt"), "")
        File.WriteAllText(Path.Combine(_Inst, "ショートメール", "mail4.txt"), String.Join(vbCrLf, "2026/12/15 03:13:00", "ID02", "あいて", "件名4", "本文4") & vbCrLf, Encoding.GetEncoding(932))
        ' The empty mail3.txt adds no line and does not stop mail4.txt from being shown.
        Assert.True(PumpUntil(Function() Lines().Length = 4))
        Assert.Contains("【件名4】本文4", Lines()(3))
    End Sub

    ''' <summary>The old log left unlocked, or no longer there.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub NewLogThatTheGameStartsIsSwitchedTo(oldLogRemoved As Boolean)
        WriteLog(Entry("F", "ID01", "はんたー", "古いログ"))
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.IsAutoWatch = True
        Dim f As Form1 = Open(cfg)
        ' In the second case the old log is gone before the new one appears.
        If oldLogRemoved Then File.Delete(_Log)
        Dim newLog As String = Path.Combine(_Inst, "チャットログ", "mhflog_20261216.txt")
        File.WriteAllText(newLog, String.Join(vbCrLf, "MHF-FO ChatLog Start 2026/12/16 03:10:31 Format Version 2.0.0", "", Entry("G", "ID02", "あいて", "新しいログ")) & vbCrLf, Encoding.GetEncoding(932))
        ' The window moves to the new file: the status bar shows its path and only its one entry
        ' is shown.
        Assert.True(PumpUntil(Function() f.StatusLabelFileName.Text = newLog AndAlso Lines().Length = 1))
        Assert.Contains("新しいログ", Lines()(0))
    End Sub

    <Fact>
    Public Sub ChannelFilterHidesAndShowsItsLines()
        WriteLog(Entry("F", "ID01", "はんたー", "ふぃーるど"), Entry("G", "ID02", "あいて", "ぎるど"))
        Dim f As Form1 = Open()
        ' Each click toggles the F channel filter, hiding the F line and then showing it again.
        f.ToolButtonFilterF.PerformClick()
        Assert.Single(Lines())
        Assert.Contains("ぎるど", Lines()(0))
        f.ToolButtonFilterF.PerformClick()
        Assert.Equal(2, Lines().Length)
    End Sub

    <Fact>
    Public Sub SpeakerFilterHidesTheCheckedSpeaker()
        WriteLog(Entry("F", "ID01", "はんたー", "ふぃーるど"), Entry("G", "ID02", "あいて", "ぎるど"))
        Dim f As Form1 = Open()
        ' It starts at -1 so the check below proves the comparer ran and returned 0.
        Dim tie As Integer = -1
        Answer(Of NameFilterDialog)(Sub(dlg)
                                        ' Both speakers have one line: an even count.
                                        tie = dlg.ListView1.ListViewItemSorter.Compare(dlg.ListView1.Items(0), dlg.ListView1.Items(1))
                                        dlg.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "あいて").Checked = True
                                        dlg.ButtonOK.PerformClick()
                                    End Sub)
        ' The click opens the dialog modally, and the Answer above checks あいて and presses OK
        ' inside it.
        f.ToolButtonNameFilter.PerformClick()
        Assert.Equal(0, tie)
        Assert.True(f.ToolButtonNameFilter.Checked)
        Assert.Single(Lines())
        Assert.Contains("ふぃーるど", Lines()(0))
    End Sub

    <Fact>
    Public Sub IdButtonShowsIds()
        WriteLog(Entry("F", "ID01", "はんたー", "ふぃーるど"))
        Dim f As Form1 = Open()
        ' The ID button shows the speaker's ID in place of the name.
        f.ToolButtonId.PerformClick()
        Assert.Contains("ID01", Lines()(0))
        Assert.DoesNotContain("はんたー", Lines()(0))
    End Sub

    <Fact>
    Public Sub CopyNamesAndContentsOfTheSelection()
        WriteLog(Entry("F", "ID01", "はんたー", "ふぃーるど"), Entry("G", "ID02", "あいて", "ぎるど"))
        Dim f As Form1 = Open()
        f.RichTextBox1.Select(0, f.RichTextBox1.TextLength)
        ' Reflection: Mono raises no SelectionChanged for a selection made in code.
        GetType(RichTextBox).GetMethod("OnSelectionChanged", Flags).Invoke(f.RichTextBox1, {EventArgs.Empty})
        f.MenuCopyName.PerformClick()
        ' Speakers are joined with さん、 after each name, and contents are joined with CRLF.
        Assert.Equal("はんたーさん、あいてさん", Clipboard.GetText())
        f.MenuCopyContents.PerformClick()
        Assert.Equal("ふぃーるど" & vbCrLf & "ぎるど", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextHit()
        WriteLog(Entry("F", "ID01", "はんたー", "探し物"), Entry("G", "ID02", "あいて", "ここにも探し物"))
        Dim f As Form1 = Open()
        f.RichTextBox1.Select(0, 0)
        f.SearchNext("探し物", RichTextBoxFinds.None)
        f.SearchNext("探し物", RichTextBoxFinds.None)
        Assert.Equal("探し物", f.RichTextBox1.SelectedText)
        Assert.Equal(1, f.RichTextBox1.GetLineFromCharIndex(f.RichTextBox1.SelectionStart))
    End Sub

    <Fact>
    Public Sub GrepHitOpensTheLogOnItsLine()
        ' The A line is hidden by the default filters, so the hit is entry 2 on shown line 1.
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"), Entry("A", "ID03", "だれか", "全体"),
                 Entry("G", "ID02", "あいて", "探し物"), Entry("F", "ID01", "はんたー", "最後"))
        Dim f As Form1 = Start(NewConfig())
        Answer(Of GrepDialog)(Sub(dlg)
                                  dlg.TextSearch.Text = "探し物"
                                  dlg.ButtonSearch.PerformClick()
                                  dlg.ListView1.Items(0).Selected = True
                                  dlg.ButtonOpen.PerformClick()
                                  ' Close ends the dialog so the click on MenuGrep returns.
                                  dlg.Close()
                              End Sub)
        f.MenuGrep.PerformClick()
        ' There are three shown lines, as the A entry is filtered out.
        Assert.Equal(3, Lines().Length)
        ' The caret lands on the hit, the second shown line.
        Assert.Equal(1, f.RichTextBox1.GetCurrentLineNumber())
        Assert.Contains("探し物", Lines()(1))
        ' A jump target is not the live log: it is not watched.
        Assert.False(f.ToolButtonFileWatch.Enabled)
    End Sub

    <Fact>
    Public Sub OptionsOkSavesAndAppliesTheSettings()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"), Entry("G", "ID02", "あいて", "二行目"))
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.Character.MyCharacters.Add(New Character("ID01", "はんたー"))
        ' With own characters not spared by the filter, the F filter below hides the own F line
        ' too, leaving one line.
        cfg.DontFilterMe = False
        cfg.DontFilterFriend = False
        Dim f As Form1 = Open(cfg)
        Answer(Of OptionDialog)(Sub(dlg)
                                    ' Inserting at the top is stored as SortType DescendingOrder,
                                    ' applied to the window, saved to _Cfg, and it puts 二行目 first.
                                    dlg.CheckInsertLogTop.Checked = True
                                    dlg.ButtonOK.PerformClick()
                                End Sub)
        f.ToolButtonOption.PerformClick()
        Assert.Equal(SortType.DescendingOrder, f.Config.SortType)
        Assert.Equal(SortType.DescendingOrder, LogViewerConfig.Load(_Cfg).SortType)
        Assert.Contains("二行目", Lines()(0))

        ' Own lines let through the channel filter, with the friends changed at the same OK.
        f.ToolButtonFilterF.PerformClick()
        Assert.Single(Lines())
        Answer(Of OptionDialog)(Sub(dlg)
                                    dlg.CheckBoxDontFilterMe.Checked = True
                                    dlg.ListFriendCharacter.Items.Add(New ListViewItem("ふれんど") With {.Tag = New Character("ID09", "ふれんど")})
                                    dlg.ButtonOK.PerformClick()
                                End Sub)
        f.ToolButtonOption.PerformClick()
        ' DontFilterMe brings the own F line back under the F filter.
        Assert.Equal(2, Lines().Length)
    End Sub

    <Fact>
    Public Sub SpeechReadsNewLinesWhileWatching()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
        Dim cfg As LogViewerConfig = NewConfig()
        cfg.IsAutoWatch = True
        Dim f As Form1 = Open(cfg)
        f.ToolButtonBouyomi.PerformClick()
        Assert.True(f.ToolButtonBouyomi.Checked)
        Dim spoken As New StringWriter
        Dim stdout As TextWriter = Console.Out
        ' The speech arrives on standard output with a [BouyomiChan] prefix, which the test
        ' captures here.
        Console.SetOut(spoken)
        Try
            Append(Entry("F", "ID02", "あいて", "よみあげ"))
            f.ToolButtonRefresh.PerformClick()
            Assert.True(PumpUntil(Function() spoken.ToString.Contains("[BouyomiChan] よみあげ")))
        Finally
            ' Output is restored in Finally so output after this test is not captured.
            Console.SetOut(stdout)
        End Try
    End Sub

    <Fact>
    Public Sub GrowlIsNotifiedOfNewLinesWhileWatching()
        ' A GNTP listener that answers each message -OK and keeps what it received.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim received As String = ""
        Dim serve As New Threading.Thread(
            Sub()
                Try
                    ' The loop ends only when listener.Stop in the outer Finally makes
                    ' AcceptTcpClient throw, and the empty Catch ends the thread.
                    Do
                        Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), stream As Net.Sockets.NetworkStream = client.GetStream()
                            Dim buf(65535) As Byte, n As Integer = 0
                            Do
                                ' The loop reads until no data is waiting after a 100 ms pause,
                                ' and takes that as the whole message.
                                n += stream.Read(buf, n, buf.Length - n)
                                Threading.Thread.Sleep(100)
                            Loop While stream.DataAvailable
                            Dim text As String = Encoding.UTF8.GetString(buf, 0, n)
                            received &= text
                            ' The second space-separated word of a GNTP request line is its
                            ' message type, which is echoed in Response-Action.
                            Dim ok() As Byte = Encoding.UTF8.GetBytes("GNTP/1.0 -OK NONE" & vbCrLf & "Response-Action: " & text.Split(" "c)(1) & vbCrLf & vbCrLf)
                            stream.Write(ok, 0, ok.Length)
                        End Using
                    Loop
                Catch ex As Exception
                End Try
            End Sub) With {.IsBackground = True}
        serve.Start()
        Try
            WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
            Dim cfg As LogViewerConfig = NewConfig()
            cfg.IsAutoWatch = True
            cfg.Notify.IsNotifyF = True
            cfg.Notify.Growl.UseGrowl = True
            cfg.Notify.Growl.Port = DirectCast(listener.LocalEndpoint, Net.IPEndPoint).Port
            Dim f As Form1 = Open(cfg)
            ' Growl is turned on from the toolbar, while the F notification and the port come from
            ' the settings.
            f.ToolButtonGrowl.PerformClick()
            Append(Entry("F", "ID02", "あいて", "つうち"))
            f.ToolButtonRefresh.PerformClick()
            ' received is passed as the failure message so a failed run shows what did arrive.
            Assert.True(PumpUntil(Function() received.Contains("Notification-Text: つうち")), received)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ContextMenuAddsTheSpeakerAsFriendAndSaves()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"), Entry("G", "ID02", "あいて", "二行目"))
        Dim f As Form1 = Open()
        f.RichTextBox1.Select(f.RichTextBox1.GetFirstCharIndexFromLine(1), 0)
        f.CMenuAddFriend.PerformClick()
        Dim friend2 As New Character("ID02", "あいて")
        Assert.True(friend2.IsContained(f.Config.Character.FriendCharacters))
        ' Adding the friend also saves the settings to _Cfg.
        Assert.True(friend2.IsContained(LogViewerConfig.Load(_Cfg).Character.FriendCharacters))
    End Sub

    <Fact>
    Public Sub ContextMenuBelowTheLastLineGreysTheCharacterItem()
        WriteLog(Entry("F", "ID01", "はんたー", "一行目"))
        Dim f As Form1 = Open()
        ' The caret goes past the last line, onto the empty line after its break, where there is
        ' no speaker.
        f.RichTextBox1.Select(f.RichTextBox1.TextLength, 0)
        f.ContextMenuStrip1.Show(f.RichTextBox1, Point.Empty)
        Assert.False(f.CMenuCharacter.Enabled)
        f.ContextMenuStrip1.Close()
    End Sub

    <Fact>
    Public Sub TrayIconDoubleClickBringsTheWindowBack()
        Dim f As Form1 = Start(NewConfig())
        ' Without a window manager nothing minimizes the window: it goes to the tray as
        ' minimizing with "minimize to tray" on does.
        GetType(Form1).GetMethod("Form1_TrayIn", Flags).Invoke(f, Nothing)
        Assert.False(f.Visible)
        ' Mono's tray window raises a click (MouseUp, then Click with plain EventArgs and
        ' MouseClick) before the double click.
        Dim icon As NotifyIcon = DirectCast(GetType(Form1).GetProperty("TrayIcon", Flags).GetValue(f), NotifyIcon)
        GetType(NotifyIcon).GetMethod("OnMouseUp", Flags).Invoke(icon, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        GetType(NotifyIcon).GetMethod("OnDoubleClick", Flags).Invoke(icon, {EventArgs.Empty})
        ' Even with the single click raised first, the double click brings the window back and
        ' hides the tray icon.
        Assert.True(f.Visible)
        Assert.False(icon.Visible)
    End Sub

    <Fact>
    Public Sub MenuKeepsTheWindowOnTopAndSemiTransparent()
        Dim f As Form1 = Start(NewConfig())
        f.MenuTopMost.PerformClick()
        f.MenuUseOpacity.PerformClick()
        Assert.True(f.TopMost)
        ' MenuUseOpacity applies Config.Opacity, and the comparison is to 2 decimal places.
        Assert.Equal(f.Config.Opacity, f.Opacity, 2)
        ' A second click turns TopMost off again.
        f.MenuTopMost.PerformClick()
        Assert.False(f.TopMost)
    End Sub
End Class
