' Main window of a chat log viewer. It finds the log directory from the registry or the saved
' settings, loads a log file into LogList, renders it as RTF through Formatter, and can keep
' following the file as it grows. OpenLogFile is the one loading path. The open commands, the file
' watcher, the force-update timer, the new-log watcher and grep results all call it. Each entry it
' reads is added to LogList and drawn by InsertLine; on re-reads it is also announced through
' LogInserted, whose subscribers play sounds, flash the window, queue speech through
' BouyomiChanClient and send Growl notifications. Display filters are queued by AddFilter and
' RemoveFilter and take effect only when ApplyFilter re-renders the whole text. The form also
' keeps Config in step with the option dialog and context menu, saves it beside the program, and
' runs a tray icon, an activation hotkey and a background worker that brings the window forward
' when a named wait event is signalled.
Imports System.Threading
Imports System.Text
Imports System.ComponentModel

Imports Growl.Connector

Partial Public Class Form1

#Region "Variables"

    ''' <summary>
    ''' Signature used with Me.Invoke so the background worker can run ActivateForm on the form's
    ''' thread.
    ''' </summary>
    Private Delegate Sub ActivateDelegate()

    'Declare for FlashWindowEx
    Public Structure FLASHWINFO
        ''' <summary>
        ''' Five Int32 fields in this order, so Len of a value is 20, the figure FlashWindow and
        ''' NoFlashWindow write into cbSize.
        ''' </summary>
        Dim cbSize As Int32         'FLASHWINFO構造体のサイズ
        Dim hWnd As Int32           'ウィンドウハンドル
        Dim dwFlags As Int32        '点滅の動作を選択
        Dim uCount As Int32         '点滅を繰り返す回数
        Dim dwTimeout As Int32      '点滅間隔(ミリ秒)
    End Structure

    ''' <summary>
    ''' Win32 FlashWindowEx, given the structure by reference; neither caller reads its return
    ''' value.
    ''' </summary>
    Public Declare Function FlashWindowEx Lib "user32.dll" (ByRef pfwi As FLASHWINFO) As Int32

    ''' <summary>
    ''' UTF-8 encoding used only to percent-encode the query in execGoogleSearch.
    ''' </summary>
    Private Shared utf8Enc As Encoding = Encoding.GetEncoding("UTF-8")

    ''' <summary>
    ''' Hidden until Form1_TrayIn shows it; its click handlers are attached by hand in Form1_Load
    ''' rather than through Handles.
    ''' </summary>
    Private WithEvents TrayIcon As New NotifyIcon
    ''' <summary>
    ''' Built in the constructor because it needs the form; IsRegistedHotKey records whether
    ''' RegistHotKey succeeded, and closing and the option dialog unregister only when it is True.
    ''' </summary>
    Private hkr As HotkeyRegister
    Private IsRegistedHotKey As Boolean = False

    Public ApplicationName As Object = "ろぐびゅわ"
    Public Version As String = "v0.98r5"
    ''' <summary>
    ''' Built once from ApplicationName and Version when the form is created, and shown by the
    ''' version menu item.
    ''' </summary>
    Private VersionText As String = ApplicationName & " " & Version

    ''' <summary>
    ''' Name of the system-wide EventWaitHandle the background worker waits on; every process that
    ''' opens a handle with this name shares the same event.
    ''' </summary>
    Private Const EventName As String = "mhfclv098"

    ''' <summary>
    ''' Default install directory, replaced in Form1_Load only by a directory that exists. Log, mail
    ''' and grep paths are built by plain concatenation with dirName or mailDirName, so this value
    ''' has to end with a separator.
    ''' </summary>
    Public instDirName As String = "C:\Program Files\CAPCOM\Monster Hunter Frontier Online\"
    Public dirName As String = "チャットログ"

    Public mailDirName As String = "ショートメール"

    ''' <summary>
    ''' Registry locations tried for the install directory: the plain key first, then the
    ''' Wow6432Node key, where 64-bit Windows keeps values written by 32-bit programs.
    ''' </summary>
    Private Const regKey As String = "SOFTWARE\CAPCOM\Monster Hunter Frontier Online"
    Private Const regKey64 As String = "SOFTWARE\Wow6432Node\CAPCOM\Monster Hunter Frontier Online"
    Private Const regName As String = "InstDir"

    ''' <summary>
    ''' Directory of the running program; the settings file is saved there under ConfigName.
    ''' </summary>
    Private ConfigPath As Object = My.Application.Info.DirectoryPath
    Private Const ConfigName As String = "mhf_logview.cfg"

    ''' <summary>
    ''' Reset to 0 whenever OpenLogFile starts on a new file.
    ''' </summary>
    Private fileReadPosition As Long = 0

    ''' <summary>
    ''' Scroll offset saved while the window is minimized so Form1_Resize can restore it; (-1, -1)
    ''' means nothing is pending. LineHeight stays -1 until Form1_Load measures the font.
    ''' </summary>
    Private ScrollPosition As New Point(-1, -1)
    Private LineHeight As Integer = -1

    ''' <summary>
    ''' IsAutoScroll decides whether InsertLine leaves the view on the newest lines; IsUnread marks
    ''' lines that arrived while it was off and keeps an asterisk in the title until the view
    ''' returns to the newest end.
    ''' </summary>
    Private IsAutoScroll As Object = True
    Private IsUnread As Object = False

    ''' <summary>
    ''' IsIgnoreScroll silences RichTextBox1_VScroll while InsertLine moves the selection; IsTrayIn
    ''' tells ActivateForm the window is hidden in the tray; CanWatchMailLog is set in Form1_Load
    ''' from whether the mail directory exists.
    ''' </summary>
    Private IsIgnoreScroll As Object = False
    Private IsTrayIn As Object = False
    Private CanWatchMailLog As Object = False

    ''' <summary>
    ''' Search address template; {0} receives the encoded selection.
    ''' </summary>
    Private url As String = "http://www.google.co.jp/search?hl=ja&q={0}&lr=lang_ja"

    ''' <summary>
    ''' Current settings. openOptionDialog replaces the whole object with the dialog's copy, and the
    ''' character context menu edits its lists in place before saving.
    ''' </summary>
    Public WithEvents Config As New LogViewerConfig
    Public LogList As New LogInfoList
    ''' <summary>
    ''' Renders LogList to RTF: Item(i) gives one entry for InsertLine, and RTF gives the whole
    ''' visible text for full re-renders.
    ''' </summary>
    Private Formatter As New RtfFormatter(LogList)
    ''' <summary>
    ''' True when the loaded file may be watched for growth; set from the open dialog, or from
    ''' whether OpenLogFile got pos -1 for a different file.
    ''' </summary>
    Private IsActiveLog As Boolean = False
    ''' <summary>
    ''' Window bounds in the Normal state, kept by Move and Resize and written to Config on closing,
    ''' so a minimized or maximized window still saves its normal bounds.
    ''' </summary>
    Private LastPosition As New Point(-1, -1)
    Private LastSize As New Size(-1, -1)

    ''' <summary>
    ''' Event that brings this window forward when signalled; it may be assigned before Load or
    ''' created later by openOptionDialog.
    ''' </summary>
    Public WaitEvent As EventWaitHandle

    ''' <summary>
    ''' Nothing while Growl notifications are off; ActivateGrowl creates and drops it together with
    ''' app.
    ''' </summary>
    Private WithEvents growlClient As GrowlConnector
    Private app As Growl.Connector.Application

    ''' <summary>
    ''' Filters that Form1_Load and openOptionDialog register or withdraw according to the
    ''' DontFilter settings, fed with the configured character and keyword lists.
    ''' </summary>
    Private MyFilter As New MyChatFilter
    Private FriendFilter As New FriendsChatFilter
    Private KeyWordFilter As New KeywordChatFilter
    Private PartyJoinFilter As New PartyJoinChatFilter
    Private GuildInfoFilter As New GuildInformationFilter
    Private AtCodeFilter As New AtCodeFilter
    ''' <summary>
    ''' Holds the characters chosen in the name filter dialog; FilterName registers it only while
    ''' that list is not empty.
    ''' </summary>
    Private CharNameFilter As New CharacterNameFilter

    ''' <summary>
    ''' One filter per chat-type toolbar button, paired up in ToolButtonFilter_Click; SystemFilter
    ''' and AFilter are registered again each time OpenLogFile resets LogList.
    ''' </summary>
    Private AFilter As New AreaChatFilter
    Private FFilter As New FieldChatFilter
    Private GFilter As New GuildChatFilter
    Private QFilter As New PartyChatFilter
    Private PFilter As New PrivateChatFilter
    Private CFilter As New UnionChatFilter
    Private HFilter As New HugeChatFilter
    Private SystemFilter As New SystemChatFilter
    ''' <summary>
    ''' Driven by MenuNpcChatFilter and registered at startup with that item checked.
    ''' </summary>
    Private NpcFilter As Object = New NpcChatFilter

    ''' <summary>
    ''' Win32 flag values for FLASHWINFO.dwFlags, combined with Or; FLASH_ALL Or FLASH_TIMERNOFG is
    ''' 3 Or 12 = 15.
    ''' </summary>
    Private Const FLASH_STOP As Integer = 0
    Private Const FLASH_CAPTION As Integer = 1
    Private Const FLASH_TRAY As Integer = 2
    Private Const FLASH_ALL As Integer = 3
    Private Const FLASH_TIMER As Integer = 4
    Private Const FLASH_TIMERNOFG As Integer = 12

    ''' <summary>
    ''' Learned by DetectMyName while a file is read and cleared whenever a new file is opened.
    ''' </summary>
    Private MyName As String = String.Empty
    Private MyID As String = String.Empty
    ''' <summary>
    ''' Reader for the current file; replaced when a new file is opened, and reused and then cleared
    ''' on re-reads of the same file.
    ''' </summary>
    Private _LogFile As LogFile

#End Region

#Region "LogView Initialize"

    ''' <summary>
    ''' Builds only the designer controls and the hotkey helper; settings are applied in Form1_Load.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        hkr = New HotkeyRegister(Me)
    End Sub


    ''' <summary>
    ''' Applies the loaded Config to the form step by step: formatter, install path, window bounds,
    ''' watchers, tray icon, hotkey, filters, opacity and finally the optional automatic load of the
    ''' live log. The watchers and filters are set up before that last step because OpenLogFile and
    ''' fileWatch use them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start-up listener runs only when a wait handle was supplied before Load and
        ' CanStartUpNext is off.
        If Not WaitEvent Is Nothing Then
            If Not Config.CanStartUpNext Then '起動中でないなら(強制的にまとめて起動)
                StartBackgroundWorker()
            End If
        End If

        'Formatterの初期化
        Formatter.Font = Config.Font
        ' Sort order and rendering settings are set before anything is drawn, because every line
        ' shown in RichTextBox1 comes from Formatter.
        LogList.SortType = Config.SortType
        Formatter.SetColorConfig(Config.Color)
        Formatter.SetMyCharacters(Config.Character.MyCharacters)
        Formatter.SetKeyword(Config.Keyword.Keywords)
        Formatter.LogFormat = Config.LogFormat
        ' The loaded dictionary is rebuilt with a CharacterComparer, so the TryGetValue in
        ' AddTalkTask matches characters through that comparer.
        Config.Bouyomi.VoiceDictionary = _
            New SerializableDictionary(Of Character, TalkTaskParameter)(Config.Bouyomi.VoiceDictionary, _
                                                                        New CharacterComparer())

        'IDの表示・非表示
        If Config.LogFormat.WithID Then
            ' Only mirrors the ID setting on the toolbar; Formatter already gets it through
            ' LogFormat.
            ToolButtonId.Checked = True
        End If

        'テキストボックスの背景色設定
        RichTextBox1.BackColor = Config.Color.BackColor

        'レジストリからインストールディレクトリを取得
        Dim tmpInstDirName As String
        ' When registry reading is on, the configured path is used only if both keys fail, and a
        ' message says so.
        If Config.IsReadRegistry Then
            tmpInstDirName = getRegistry(regKey, regName)
            ' getRegistry returns Nothing when the key exists but the value does not; VB's =
            ' treats Nothing as equal to an empty string, so that case also moves on to the next
            ' key.
            If tmpInstDirName = "" Then
                tmpInstDirName = getRegistry(regKey64, regName)
            End If
            If tmpInstDirName = "" Then
                MsgBox(String.Format("レジストリの読み込みに失敗しました。{0}をMHFのインストール先とします。", Config.InstallDirPath), _
                       MsgBoxStyle.Exclamation, _
                       "エラー")
                tmpInstDirName = Config.InstallDirPath
            End If
        Else
            tmpInstDirName = Config.InstallDirPath
        End If


        ' Only an existing directory replaces the default. The trailing separator is needed
        ' because every path below is built by concatenation with dirName.
        If tmpInstDirName <> "" AndAlso New IO.DirectoryInfo(tmpInstDirName).Exists = True Then
            If Not tmpInstDirName.EndsWith(IO.Path.DirectorySeparatorChar) Then tmpInstDirName &= IO.Path.DirectorySeparatorChar
            instDirName = tmpInstDirName
        End If


        'ウインドウの位置を復元
        If Config.Top <> -1 OrElse Config.Left <> -1 Then
            ' Top and Left both -1 mean no saved position, for example on a first run, and the
            ' designer position stays.
            Me.Location = New Point(Config.Left, Config.Top)
        End If

        If Config.Width <> -1 OrElse Config.Height <> -1 Then
            Me.Size = New Size(Config.Width, Config.Height)
        End If

        'ウォッチャをセット
        Watcher.EnableRaisingEvents = False
        ' SynchronizingObject makes the watcher raise its events on the UI thread so handlers can
        ' touch controls; it stays off until fileWatch gives it a path and a file name.
        Watcher.SynchronizingObject = Me
        AddHandler Watcher.Changed, AddressOf fileWatchChanged

        ' New log files are followed only when the log directory exists at startup; otherwise a
        ' message says that watching for new logs is off.
        If New IO.DirectoryInfo(instDirName & dirName).Exists Then
            'ログファイルクリエイトウォッチャをセット
            NewLogWatcher.EnableRaisingEvents = True
            NewLogWatcher.SynchronizingObject = Me
            NewLogWatcher.Path = instDirName & dirName
            ' Same name pattern as the automatic load below.
            NewLogWatcher.Filter = "mhflog_*.txt"
            AddHandler NewLogWatcher.Created, AddressOf NewLogCreated
        Else
            MsgBox(String.Format("{0}が見つかりません。新規ログファイルの監視を停止します", instDirName & dirName), MsgBoxStyle.Exclamation, "エラー")
        End If

        ' fileWatch and openOptionDialog set this again, so a changed interval takes effect on the
        ' next watch.
        ForceUpdateTimer.Interval = Config.UpdateInterval

        ' Mail watching is decided once here; fileWatch sets the mail watcher's path and turns it
        ' on only when this is True.
        If Not (New IO.DirectoryInfo(instDirName & mailDirName)).Exists Then
            CanWatchMailLog = False
        Else
            CanWatchMailLog = True
        End If
        ' Off until fileWatch turns it on with the mail directory as its path.
        MailWatcher.EnableRaisingEvents = False
        MailWatcher.SynchronizingObject = Me
        AddHandler MailWatcher.Created, AddressOf MailWatchCreated

        'タスクトレイ設定
        TrayIcon.Icon = Me.Icon
        ' Icon and menu are prepared now but the icon shows only while the window is in the tray.
        TrayIcon.Visible = False
        TrayIcon.Text = Me.Text
        TrayIcon.ContextMenuStrip = TrayMenu
        AddHandler TrayIcon.MouseClick, AddressOf TrayIcon_Click
        AddHandler TrayIcon.DoubleClick, AddressOf TrayIcon_DoubleClick

        'Growlの表示
        ToolButtonGrowl.Visible = Config.Notify.Growl.UseGrowl

        ' The handler is attached whether or not registration is wanted, so a hotkey registered
        ' later by openOptionDialog also reaches OnHotkeyPress.
        AddHandler hkr.HotkyeHandler, AddressOf OnHotkeyPress
        If Config.Key.UseActivateHotkey Then
            Dim key As KeyInfo = Config.Key.ActivateKey
            Dim ret As Boolean = hkr.RegistHotKey(key.Key, key.Modifier)
            IsRegistedHotKey = ret
            ' A failed registration is reported unless the user chose to ignore it;
            ' IsRegistedHotKey stays False, so closing does not try to unregister.
            If Not ret And Not Config.Key.IgnoreRegistHotkeyError Then
                MsgBox("ホットキーの登録に失敗しました", MsgBoxStyle.Critical, "ろぐびゅわ")
            End If
        End If

        ' Seeds the saved bounds so closing without moving or resizing writes back the current
        ' ones.
        LastPosition = Me.Location
        LastSize = Me.Size
        ' Measured from the configured font; InsertLine and RichTextBox1_VScroll both rely on it.
        LineHeight = GetLineHeight(Config.Font)

        'イベントの登録
        AddHandler LogInserted, AddressOf PlayAlartSound
        ' Sound and flash handlers are attached for the form's lifetime; speech and Growl handlers
        ' are added and removed by ActivateBouyomi and ActivateGrowl.
        AddHandler LogInserted, AddressOf FlashWindow

        MyFilter.MyCharacters = Config.Character.MyCharacters
        FriendFilter.FriendCharacters = Config.Character.FriendCharacters
        KeyWordFilter.Keywords = Config.Keyword.Keywords
        LogInfo.PartnerList = Config.Character.PartnerCharacters

        ' These calls only queue filters; nothing is filtered until ApplyFilter below commits the
        ' queue in one pass.
        If Config.DontFilterMe Then AddFilter(MyFilter)
        If Config.DontFilterFriend Then AddFilter(FriendFilter)
        If Config.DontFilterKeyword Then AddFilter(KeyWordFilter)
        If Config.DontFilterJoinParty Then AddFilter(PartyJoinFilter)
        AddFilter(GuildInfoFilter)
        AddFilter(AtCodeFilter)

        MenuNpcChatFilter.Checked = True
        ' The NPC filter starts registered, matching the menu item checked just above.
        AddFilter(NpcFilter)

        ' Commits the queued filters and renders LogList, which is still empty unless a file was
        ' loaded earlier.
        ApplyFilter()

        ' The saved opacity is applied only when its use is switched on; otherwise the form keeps
        ' its designer opacity.
        If Config.UseOpacity Then
            Me.Opacity = Config.Opacity
            MenuUseOpacity.Checked = Config.UseOpacity
        End If
        Me.TopMost = Config.TopMost
        MenuTopMost.Checked = Config.TopMost

        ' Looks for the log file currently in use and opens it as the live log.
        If Config.AutoLoadActiveLog AndAlso (New IO.DirectoryInfo(instDirName & dirName)).Exists Then
            Dim readNum As Integer = 10
            Dim pattern As String = "mhflog_*.txt"
            Dim files() As String = IO.Directory.GetFiles(instDirName & dirName, pattern)

            ' Walks back from the last file name returned, checking at most 11 files; with 30
            ' files it checks indices 29 down to 19, and with 5 files indices 4 down to 0.
            For index As Integer = files.Length - 1 To Math.Max(0, files.Length - 1 - readNum) Step -1
                ' The first file that FileLocked reports True for is opened with pos -1 and the
                ' search stops.
                If FileLocked(files(index)) Then
                    OpenLogFile(files(index), -1)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Cleans up in order: tray icon, hotkey, saved bounds and settings, background listener,
    ''' speech client.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TrayIcon.Visible Then TrayIcon.Visible = False

        ' Unregisters only what was registered; a failure is reported but closing goes on.
        If IsRegistedHotKey Then
            Dim ret As Boolean = hkr.UnregistHotKey()
            If Not ret Then MsgBox("ホットキーの解除に失敗しました")
        End If

        'ウィンドウ位置を保存
        Config.Top = LastPosition.Y
        ' LastPosition and LastSize are the normal-state bounds, so a minimized window saves where
        ' it will reopen.
        Config.Left = LastPosition.X
        Config.Width = LastSize.Width
        Config.Height = LastSize.Height
        ' Saves every setting, including changes made through the option dialog and the character
        ' menu.
        Config.SaveToFile(ConfigPath + "\" + ConfigName)

        ' Cancels the start-up listener and wakes it so its thread can end, then disposes the
        ' speech client if one is running.
        StopBackgroundWorker()
        If Not (BouyomiChan Is Nothing) Then BouyomiChan.Dispose()
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' A scroll offset saved by InsertLine while minimized is restored once and the marker
        ' reset to (-1, -1).
        If ScrollPosition.Y > -1 Then
            RichTextBox1.SetScrollPosition(ScrollPosition)
            ScrollPosition = New Point(-1, -1)
        End If

        ' Only normal-state sizes are kept, so maximizing or minimizing does not change what is
        ' saved.
        If Me.WindowState = FormWindowState.Normal Then LastSize = Me.Size

        ' Minimizing hides the window into the tray when that option is on.
        If Me.WindowState = FormWindowState.Minimized AndAlso Config.IsMinimizeToTray Then
            Form1_TrayIn()
        End If
    End Sub


#End Region

#Region "Form Control"
    Private Sub Form1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Only normal-state positions are kept; a minimized window's location is not saved.
        If Me.WindowState = FormWindowState.Normal Then LastPosition = Me.Location
    End Sub

    Private Sub RichTextBox1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.SelectionChanged
        ' The copy, name-copy, content-copy and search commands all follow whether any text is
        ' selected.
        If (RichTextBox1.SelectionLength = 0) Then

            setCopyEnabled(False)
            setCopyNameEnabled(False)
            setCopyContentsEnabled(False)

            setGoogleSearchEnabled(False)
        Else

            setCopyEnabled(True)
            setCopyNameEnabled(True)
            setCopyContentsEnabled(True)

            setGoogleSearchEnabled(True)
        End If
    End Sub

    Private Sub RichTextBox1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        ' Accepts the link text as an absolute address first.
        Dim link As Uri = Nothing
        If Not Uri.TryCreate(e.LinkText, UriKind.Absolute, link) Then
            Uri.TryCreate("http://" & e.LinkText, UriKind.Absolute, link)
        End If
        If link Is Nothing Then Exit Sub
        ' Only http and https addresses are opened; anything else parsed from the link text is
        ' ignored.
        If link.Scheme <> Uri.UriSchemeHttp AndAlso link.Scheme <> Uri.UriSchemeHttps Then Exit Sub
        ' Quoted so the shell takes the whole address as one argument.
        Process.Start("""" & link.AbsoluteUri & """")
    End Sub

    Private Sub MunuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MunuClose.Click
        Me.Close()
    End Sub

    Private Sub TrayMenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrayMenuExit.Click
        Me.Close()
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpen.Click
        OpenLogFile()
    End Sub

    Private Sub ToolButtonOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonOpen.Click
        OpenLogFile()
    End Sub

    Private Sub ToolButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonRefresh.Click
        ' Reloads the file named in the status bar; for the file already shown, pos -1 takes
        ' OpenLogFile's re-read branch.
        OpenLogFile(StatusLabelFileName.Text, -1)
    End Sub

    Private Sub MenuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRefresh.Click
        OpenLogFile(StatusLabelFileName.Text, -1)
    End Sub

    Private Sub MenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCopy.Click
        setClipboard(RichTextBox1.SelectedText)
    End Sub

    Private Sub CMenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuCopy.Click
        setClipboard(RichTextBox1.SelectedText)
    End Sub

    Private Sub ToolButtonCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonCopy.Click
        setClipboard(RichTextBox1.SelectedText)
    End Sub

    Private Sub CMenuCopyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuCopyName.Click
        CopyName()
    End Sub

    Private Sub MenuCopyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCopyName.Click
        CopyName()
    End Sub

    Private Sub CMenuCopyContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuCopyContents.Click
        CopyContents()
    End Sub

    Private Sub MenuCopyContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCopyContents.Click
        CopyContents()
    End Sub

    Private Sub ToolButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonSearch.Click
        openSearchDialog()
    End Sub

    Private Sub MenuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSearch.Click
        openSearchDialog()
    End Sub

    Private Sub ToolButtonFileWatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonFileWatch.Click
        fileWatch()
    End Sub

    Private Sub MenuFileWatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileWatch.Click
        fileWatch()
    End Sub

    Private Sub ToolButtonSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonSound.Click
        SoundPlayable()
    End Sub

    Private Sub MenuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOption.Click
        openOptionDialog()
    End Sub

    Private Sub ToolButtonOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonOption.Click
        openOptionDialog()
    End Sub

    Private Sub ToolButtonOptionKeyword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonOptionKeyword.Click
        ' Index 1 opens the option dialog on its keyword tab.
        openOptionDialog(1)
    End Sub

    Private Sub MenuVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuVersion.Click
        MsgBox(VersionText, MsgBoxStyle.Information, "ばーじょん情報")
    End Sub

    Private Sub ToolButtonNameFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonNameFilter.Click
        FilterName()
    End Sub

    Private Sub MenuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExport.Click
        ExportLogFile()
    End Sub

    Private Sub MenuOpenLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpenLogFile.Click
        OpenLogFileWithEditer()
    End Sub

    Private Sub MenuOpenLogDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpenLogDir.Click
        OpenLogDirectory()
    End Sub

    Private Sub MenuGrep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGrep.Click
        openGrepDialog()
    End Sub

    Private Sub ToolButtonId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonId.Click
        ' The button toggles its own Checked state here and passes the new value to ViewId.
        Dim chk As ToolStripButton = DirectCast(sender, ToolStripButton)
        chk.Checked = Not chk.Checked
        ViewId(chk.Checked)
    End Sub

    Private Sub MenuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTopMost.Click
        Dim chk As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' The menu item's Checked state as it stands in the click event is taken as the new
        ' setting.
        UseTopMost(chk.Checked)
    End Sub

    Private Sub MenuUseOpacity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUseOpacity.Click
        Dim chk As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UseOpacity(chk.Checked)
    End Sub

#End Region

#Region "View Control"

    ''' <summary>
    ''' WithID only changes how Formatter renders lines, so the whole text is rebuilt to show or
    ''' hide IDs.
    ''' </summary>
    Private Sub ViewId(ByVal b As Boolean)
        If b Then
            Formatter.LogFormat.WithID = True
        Else
            Formatter.LogFormat.WithID = False
        End If
        RefleshRichText()
    End Sub


    Private Sub UseTopMost(ByVal b As Boolean)
        ' Kept in Config as well so the choice is saved on closing.
        Config.TopMost = b
        Me.TopMost = b
    End Sub

    Private Sub UseOpacity(ByVal b As Boolean)
        Config.UseOpacity = b

        If b Then
            Me.Opacity = Config.Opacity
        Else
            ' 1 is fully opaque; the configured Opacity value is kept for when the option is
            ' turned back on.
            Me.Opacity = 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole text from Formatter and puts the caret and scroll position back, so a
    ''' change of colors, names or layout does not move the view.
    ''' </summary>
    Private Sub RefleshRichText()
        Dim P As Point = RichTextBox1.GetPosition()
        Dim S As Point = RichTextBox1.GetScrollPosition()

        RichTextBox1.BeginUpdate()
        ' Replacing Rtf resets caret and scroll, which is why both were saved first.
        RichTextBox1.Rtf = Formatter.RTF
        RichTextBox1.SetPosition(P)
        RichTextBox1.SetScrollPosition(S)
        RichTextBox1.EndUpdate()
    End Sub

#End Region

#Region "Tray Icon Control"
    Private Sub TrayIcon_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A right click on the tray icon shows MenuStrip1.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MenuStrip1.Show()
        End If
    End Sub

    Private Sub TrayIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Form1_TrayOut()
    End Sub

    ''' <summary>
    ''' Restores from the tray: shows the window, returns it to Normal, brings it forward and hides
    ''' the icon.
    ''' </summary>
    Private Sub Form1_TrayOut()
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.TrayIcon.Visible = False
        IsTrayIn = False
    End Sub

    ''' <summary>
    ''' Hides the window and shows the tray icon; IsTrayIn lets ActivateForm undo this.
    ''' </summary>
    Private Sub Form1_TrayIn()
        Me.Visible = False
        Me.TrayIcon.Visible = True
        IsTrayIn = True
    End Sub

#End Region

#Region "Activate"

    ''' <summary>
    ''' Brings the window forward from whichever state it is in, checked in order: tray, then
    ''' minimized, then merely inactive; only the first matching step runs.
    ''' </summary>
    Private Sub ActivateForm()
        'タスクトレイにいるなら起動する
        If IsTrayIn Then
            Form1_TrayOut()
            Exit Sub
        End If

        '最小化されていれば起動
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End If

        'アクティブでないならアクティブに
        If Form.ActiveForm IsNot Me Then
            Me.Activate()
        End If
    End Sub

#End Region

#Region "OnHotkeyPress"

    ''' <summary>
    ''' Hotkey presses end in ActivateForm, the same action as a signal from the start-up event.
    ''' </summary>
    Private Sub OnHotkeyPress(ByVal sender As Object, ByVal e As EventArgs)
        HotKeyProc()
    End Sub

    Private Sub HotKeyProc()
        ActivateForm()
    End Sub

#End Region


#Region "BackgroundWorker1"

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        WaitStartUpNext()
    End Sub

    Private Sub WaitStartUpNext()
        ' Runs on the worker thread for as long as no cancellation has been asked for.
        While Not BackgroundWorker1.CancellationPending
            ' Blocks until the event is signalled, either by another holder of the named handle or
            ' by StopBackgroundWorker; an auto-reset event releases one wait per Set.
            WaitEvent.WaitOne()
            ' Checked again after waking so the Set from StopBackgroundWorker ends the loop
            ' without bringing the window forward.
            If Not BackgroundWorker1.CancellationPending Then
                ' DoWork runs off the UI thread, so ActivateForm is run on the form's thread
                ' through Invoke, which waits until it finishes.
                Me.Invoke(New ActivateDelegate(AddressOf ActivateForm))
            End If
        End While
    End Sub

    Private Sub StartBackgroundWorker()
        ' Starting is skipped while the worker is already running, so repeated option changes do
        ' not start a second listener.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub StopBackgroundWorker()
        If BackgroundWorker1.IsBusy Then
            ' CancelAsync only flags the request; the Set wakes the blocked WaitOne so the loop
            ' can see the flag.
            BackgroundWorker1.CancelAsync()
            WaitEvent.Set()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Switches to a newly created log file while the current one is being followed.
    ''' </summary>
    Private Sub NewLogCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Console.WriteLine(e.FullPath)

        If Watcher.EnableRaisingEvents Then
            Dim path As String = StatusLabelFileName.Text
            ' A new file is loaded only when watching is on, auto-reload is set and the current
            ' file is no longer locked. With pos -1, OpenLogFile resets the view, turns watching
            ' off and, if IsAutoWatch is set, back on for the new file.
            If Config.AutoReloadActiveLog AndAlso Not FileLocked(path) Then
                OpenLogFile(e.FullPath, -1)
            End If
        End If
    End Sub

#Region "LogFile Control"

    ''' <summary>
    ''' Appends or prepends one rendered line while keeping the reader's place: when auto-scroll is
    ''' off, the old selection and scroll are restored and the window is marked unread.
    ''' </summary>
    Private Sub InsertLine(ByRef rTextBox As RichTextBoxEX, ByVal inf As LogInfo, ByVal insertTop As Boolean)
        Dim CurrentScroll As Point = rTextBox.GetScrollPosition()
        Dim Length As Integer = rTextBox.SelectionLength
        Dim Start As Integer = rTextBox.SelectionStart

        ' Keeps RichTextBox1_VScroll from treating the selection moves below as user scrolling.
        IsIgnoreScroll = True

        Dim pos As Integer
        If insertTop Then
            pos = 0
            ' A line added at the top pushes the old text down one line, so the saved scroll moves
            ' by the same amount; with LineHeight 15 a saved Y of 300 becomes 315.
            CurrentScroll.Y += LineHeight
        Else
            pos = rTextBox.TextLength
        End If

        rTextBox.SelectionStart = pos
        rTextBox.SelectionLength = 0

        ' Inserts the RTF of the last entry in LogList, so callers add the entry there first;
        ' afterwards SelectionStart sits just after the inserted text.
        rTextBox.SelectedRtf = Formatter.Item(LogList.Count - 1)

        If Not IsAutoScroll Then
            ' After a top insert SelectionStart equals the inserted length, so adding it moves the
            ' old selection to where its text now is; an old start of 40 and an insert of 25
            ' characters give 65.
            If insertTop Then Start += rTextBox.SelectionStart
            rTextBox.SelectionStart = Start
            rTextBox.SelectionLength = Length
            rTextBox.SetScrollPosition(CurrentScroll)
            ' New text arrived out of view, so the title gets an asterisk until
            ' RichTextBox1_VScroll sees the view back at the newest end.
            IsUnread = True
            Me.Text = ApplicationName & " *"
        Else
            ' With auto-scroll on, a top insert leaves the caret one character before the end of
            ' the new text, keeping the view at the top.
            If insertTop Then rTextBox.SelectionStart -= 1
        End If

        IsIgnoreScroll = False

        ' While minimized the box may lose its scroll position, so it is saved for Form1_Resize;
        ' otherwise any pending value is dropped.
        If Me.WindowState = FormWindowState.Minimized Then
            ScrollPosition = rTextBox.GetScrollPosition()
        Else
            ScrollPosition = New Point(-1, -1)
        End If

    End Sub

    ''' <summary>
    ''' Appends to tmp every line from byte offset pos to the end of the file and returns, through
    ''' pos, the offset where reading stopped.
    ''' </summary>
    Public Sub LoadFromFile(ByVal filename As String, ByRef tmp As List(Of String), ByRef pos As Long)
        Dim SJISEnc As Encoding = Encoding.GetEncoding(932)
        Dim Reader As IO.StreamReader
        ' ReadWrite sharing lets the file be read while another process still has it open for
        ' writing.
        Dim f As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)

        Reader = New IO.StreamReader(f, SJISEnc)

        ' pos is a byte offset, so an offset returned by an earlier call reads only what was
        ' appended since; 0 reads the whole file.
        Reader.BaseStream.Position = pos

        While Reader.Peek > -1
            tmp.Add(Reader.ReadLine())
        End While

        ' Reading stops only when Peek finds nothing more, so the base stream has reached the end
        ' of the data, and pos becomes that offset.
        pos = Reader.BaseStream.Position
        Reader.Close()
        f = Nothing
        Reader = Nothing
        SJISEnc = Nothing
    End Sub

    ''' <summary>
    ''' Passes an empty name, which makes OpenLogFile show the file dialog.
    ''' </summary>
    Public Sub OpenLogFile()
        OpenLogFile("", -1)
    End Sub

    ''' <summary>
    ''' Raised only from OpenLogFile and only for re-reads of the same file, so first loads stay
    ''' silent.
    ''' </summary>
    Private Event LogInserted(ByVal sender As Object, ByVal e As LogEventArgs)

    Private Sub OnLogInserted(ByVal e As LogEventArgs)
        RaiseEvent LogInserted(Me, e)
    End Sub

    ''' <summary>
    ''' True while OpenLogFile runs; a nested call returns at once.
    ''' </summary>
    Private _LogOpend As Boolean = False

    ''' <summary>
    ''' ログファイルを開く
    ''' </summary>
    ''' <param name="tgtfileName">開くパス 空の場合、OpenFileDialogが表示される</param>
    ''' <param name="pos">表示する位置</param>
    ''' <remarks></remarks>
    Public Sub OpenLogFile(ByVal tgtfileName As String, Optional ByVal pos As Integer = -1)
        ' DoEvents in the read loop can let watcher events, timer ticks or clicks call back in
        ' during a load; those calls are dropped rather than run against the half-built view.
        If _LogOpend Then Exit Sub

        _LogOpend = True

        ' ForceUpdate marks an incremental read from the watcher or timer, IgnoreFilterUpdate any
        ' other re-read of the open file; both stay False when a new file is loaded.
        Dim ForceUpdate As Boolean = False
        Dim IgnoreFilterUpdate As Boolean = False

        ' Watching state is captured at entry; the branches below change both the watcher and this
        ' copy.
        Dim Watching As Boolean = Watcher.EnableRaisingEvents
        Dim BouyomiChanActivated As Boolean = Not BouyomiChan Is Nothing


        'ファイル選択ダイアログを表示
        If tgtfileName = "" Then
            ' Starts the dialog in the log directory; cancelling changes nothing and releases the
            ' guard.
            Dim OpenFileDialog1 As New OpenLogDialog
            OpenFileDialog1.Path = instDirName + dirName
            If OpenFileDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                OpenFileDialog1.Dispose()
                _LogOpend = False
                Exit Sub
            End If

            ' Watching and speech are switched off before changing files so no notices are raised
            ' for the old file; Watching is cleared so the end of the load decides afresh.
            If Watching Then
                fileWatch()
                If BouyomiChanActivated Then
                    ActivateBouyomi(False)
                End If
                Watching = False
            End If

            tgtfileName = OpenFileDialog1.FileName
            ' The dialog reports whether the chosen file is the live log.
            IsActiveLog = OpenFileDialog1.IsActiveLog

            'チャットログの表示を初期化
            StatusLabelFileName.Text = tgtfileName
            RichTextBox1.Clear()
            ' LogList is emptied and the system and A filters registered again, matching the
            ' toolbar buttons that are checked at the end of the load.
            LogList.Clear()
            LogList.AddFilter(SystemFilter)
            LogList.AddFilter(AFilter)
            setFilterTypeChecked(False)
            setNameFilterChecked(False)

            fileReadPosition = 0

            IsUnread = False
            IsAutoScroll = True

            Me.Text = ApplicationName
            _LogFile = New LogFile(tgtfileName)
            _LogFile.IgnoreError = Config.IgnoreFileReadError

            MyName = String.Empty
            MyID = String.Empty

            OpenFileDialog1.Dispose()
        ElseIf tgtfileName <> StatusLabelFileName.Text Then
            ' Opening a new file by name goes through the same reset as the dialog path.
            If Watching Then
                fileWatch()
                If BouyomiChanActivated Then
                    ActivateBouyomi(False)
                End If
                Watching = False
            End If

            'チャットログの表示を初期化
            StatusLabelFileName.Text = tgtfileName

            RichTextBox1.Clear()
            LogList.Clear()
            LogList.AddFilter(SystemFilter)
            LogList.AddFilter(AFilter)
            setFilterTypeChecked(False)
            setNameFilterChecked(False)

            fileReadPosition = 0

            IsUnread = False
            IsAutoScroll = True

            Me.Text = ApplicationName

            _LogFile = New LogFile(tgtfileName)
            _LogFile.IgnoreError = Config.IgnoreFileReadError

            MyName = String.Empty
            MyID = String.Empty

            ' pos -1 means the live file, as from NewLogCreated or the automatic load; any other
            ' pos, such as a grep hit, opens it as a fixed, unwatched log.
            If pos <> -1 Then
                IsActiveLog = False
            Else
                IsActiveLog = True
            End If
        ElseIf pos = 0 Then
            ' The same file with pos 0 is the incremental read from the watcher or
            ' ForceUpdateTimer: entries read now are announced as Auto updates, and pos becomes -1
            ' so the caret is not moved afterwards.
            ForceUpdate = True
            pos = -1
        Else
            ' The same file with any other pos, such as the refresh commands with -1 or a grep hit
            ' in the open file: entries read now are announced as Manual updates, and the filter
            ' buttons are left as they are.
            IgnoreFilterUpdate = True
        End If
        ' Every command that could reopen, export or change the view is disabled for the length of
        ' the load.
        setOpenEnabled(False)
        setLogFileOpenEnabled(False)
        setExportEnabled(False)
        setRefreshEnabled(False)
        setFindEnabled(False)
        setGrepEnabled(False)
        setOptionEnabled(False)
        setIdEnabled(False)
        setNameFilterEnabled(False)
        setFileWatchEnabled(False)
        setSoundEnabled(False)
        setFilterTypeEnabled(False)
        setMenuFilterEnabled(False)
        setBouyomiEnabled(False)
        setGrowlEnabled(False)

        ' A read or parse error still runs the rest of the load, which enables the controls and
        ' clears the re-entry flag again. The error is thrown once that is done.
        Dim readError As Exception = Nothing
        ' The whole file is read and parsed first; the loop below then walks the parsed entries.
        Try
            _LogFile.ReadFile()

            StatusProgressBar.Value = 0
            StatusProgressBar.Visible = True

            Const Delta As Integer = 100
            ' Step size for the progress bar: 2500 entries give 25, one step per 25 entries. Below
            ' 50 entries the Integer conversion gives 0, so the bar moves on every entry until it
            ' reaches its Maximum.
            Dim P As Integer = _LogFile.Count / Delta '総数の100分の1ごとにプログレスバーを進める
            Dim Count As Integer = 0

            Dim inf As LogInfo = Nothing

            If _LogFile.Count > 0 Then
                RichTextBox1.BeginUpdate()

                ' Auto updates can flash the window; Manual ones only sound, speak and notify.
                Dim logUpdateType As UpdateType = If(ForceUpdate, UpdateType.Auto, UpdateType.Manual)

                While _LogFile.HasNext
                    inf = _LogFile.GetLogInfo
                    If inf IsNot Nothing Then


                        ' Name detection runs only for logs whose format version has major number
                        ' 2.
                        If _LogFile.Version.Major = 2 Then
                            DetectMyName(inf)
                        End If
                        ' Added before InsertLine, which renders the last entry of LogList.
                        LogList.Add(inf)

                        ' Filtered entries stay in LogList but are not drawn; SYSTEM entries are
                        ' drawn but never announced.
                        If inf.isFiltered = False Then
                            InsertLine(RichTextBox1, inf, Config.SortType = SortType.DescendingOrder)
                            If Not inf.ChatType = ChatType.SYSTEM Then
                                ' When a new file is loaded neither flag is set, so reading an old
                                ' log raises no sound, flash, speech or notification.
                                If ForceUpdate Or IgnoreFilterUpdate Then
                                    OnLogInserted(New LogEventArgs With {.UpdateType = logUpdateType, .ActiveForm = Form.ActiveForm Is Me, .LogInfo = inf})
                                End If
                            End If
                        End If

                        ' Lets the UI paint and respond on entries 0, 1000, 2000 and so on during
                        ' long loads; the re-entry guard blocks nested loads.
                        If Count Mod 1000 = 0 Then Windows.Forms.Application.DoEvents()

                        ' The bar advances one step each time Count passes the next multiple of P,
                        ' and stops at its Maximum.
                        If Count >= (P * StatusProgressBar.Value) And StatusProgressBar.Value <> StatusProgressBar.Maximum Then
                            StatusProgressBar.Value += 1
                        End If

                        inf = Nothing
                        Count += 1
                    End If
                End While
                RichTextBox1.EndUpdate()
            End If
        Catch ex As Exception
            ' Closes the update block opened before the loop so the box is not left frozen; the
            ' error is kept and rethrown at the end.
            RichTextBox1.EndUpdate()
            readError = ex
        End Try

        If pos <> -1 Then
            ' Moves the caret to the line LogList gives for log position pos.
            RichTextBox1.SetPosition(New Point(0, LogList.GetIndexFromPosition(pos)))
        End If

        StatusProgressBar.Visible = False

        setOpenEnabled(True)
        setLogFileOpenEnabled(True)
        setExportEnabled(True)
        setRefreshEnabled(True)
        setFindEnabled(True)
        setGrepEnabled(True)
        setOptionEnabled(True)
        setIdEnabled(True)
        setNameFilterEnabled(True)
        setMenuFilterEnabled(True)
        setFilterTypeEnabled(True)

        ' Only a fresh load resets the filter buttons to System and A, the two filters the reset
        ' registered.
        If Not ForceUpdate And Not IgnoreFilterUpdate Then
            ToolButtonFilterSystem.Checked = True
            ToolButtonFilterA.Checked = True
        End If

        ' Watching is offered only for a live log. If it was on and stayed on (a same-file
        ' re-read), the notice buttons are enabled again; otherwise IsAutoWatch turns it on,
        ' except on a Manual re-read. For a fixed log, watching is switched off if it is still on.
        If IsActiveLog Then
            setFileWatchEnabled(True)
            If Watching Then


                setSoundEnabled(True)
                setBouyomiEnabled(True)
                setGrowlEnabled(True)
            ElseIf Not IgnoreFilterUpdate AndAlso Config.IsAutoWatch Then
                fileWatch()
            End If
        Else
            setFileWatchEnabled(False)
            If Watching Then fileWatch()
        End If

        ' Clearing the reader and releasing the guard happen even after a read error, before that
        ' error is rethrown.
        _LogFile.Clear()
        _LogOpend = False
        If readError IsNot Nothing Then Throw readError
    End Sub

    ''' <summary>
    ''' Works out the player's own ID and name from private messages and writes the real name into
    ''' entries that carry the default placeholder.
    ''' </summary>
    Private Sub DetectMyName(ByVal inf As LogInfo)
        'プレイヤー名と自分のIDからプレイヤー名を取得
        If MyName.Equals(String.Empty) AndAlso Not MyID.Equals(String.Empty) AndAlso inf.ID.Equals(MyID) AndAlso Not inf.Name.Equals(LogInfo.DefaultMyName) Then
            MyName = inf.Name
            ModifyDefaultToMyName(MyName, MyID)
        End If

        '自分のIDを発言から取得(Chattype=Pで、自分が発言者)
        '自分の名前を発言から取得(Chattype=Pで、相手への発言で、MyIDと一致するとき)
        '2者とも決まったら名前を実名に
        If inf.ChatType = ChatType.P Then
            ' The first private message fixes MyID: the sender's ID on a sent message, the
            ' recipient's ID on a received one.
            If MyID.Equals(String.Empty) Then
                Select Case inf.PrivateMessageType
                    Case PrivateMessageType.Send
                        MyID = inf.ID
                    Case PrivateMessageType.Receive
                        MyID = inf.ToID
                End Select
            End If

            ' A configured own character with that ID supplies the name; with several matches, the
            ' last one in the list wins.
            If MyName.Equals(String.Empty) Then
                'Nameを取得
                For Each item As Character In Config.Character.MyCharacters
                    If item.ID.Equals(MyID) Then
                        MyName = item.Name
                    End If
                Next
            End If

            If MyName.Equals(String.Empty) Then
                'Nameを取得
                Dim pinf As PlayerInfo = LogList.PlayerList.GetPlayerInfoByID(MyID)
                If Not pinf Is Nothing Then
                    Select Case inf.PrivateMessageType
                        Case PrivateMessageType.Send
                            inf.Name = pinf.Name
                        Case PrivateMessageType.Receive
                            inf.ToName = pinf.Name
                    End Select
                    MyName = pinf.Name
                End If
            End If

            ' With a name known, each later private message gets it on its own side: Name when
            ' sent, ToName when received.
            If Not MyName.Equals(String.Empty) Then
                Select Case inf.PrivateMessageType
                    Case PrivateMessageType.Send
                        inf.Name = MyName
                    Case PrivateMessageType.Receive
                        inf.ToName = MyName
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renames the player from the default placeholder to the real name, both in the player list
    ''' and in every private message already loaded.
    ''' </summary>
    Private Sub ModifyDefaultToMyName(ByVal MyName As String, ByVal myCharId As String)
        '自分のプレイヤー情報を実名に修正
        Dim defMy As New Character(myCharId, LogInfo.DefaultMyName)
        Dim myChar As New Character(myCharId, MyName)
        ' The player record kept under the placeholder is moved to a key carrying the real name.
        If LogList.PlayerList.ContainsKey(defMy) Then
            LogList.PlayerList.Add(myChar, LogList.PlayerList.Item(defMy))
            LogList.PlayerList.Remove(defMy)
        End If

        'ログ内の自分の名前も修正
        For Each inf As LogInfo In LogList
            If inf.ChatType = ChatType.P Then
                Select Case inf.PrivateMessageType
                    Case PrivateMessageType.Send
                        If inf.Name.Equals(LogInfo.DefaultMyName) Then
                            inf.Name = MyName
                        End If
                    Case PrivateMessageType.Receive
                        If inf.ToName.Equals(LogInfo.DefaultMyName) Then
                            inf.ToName = MyName
                        End If
                End Select
            End If

        Next
    End Sub

    ''' <summary>
    ''' Finds the next match after the selection when dist is None; otherwise it searches the text
    ''' before the selection, from its start up to SelectionStart.
    ''' </summary>
    Public Sub SearchNext(ByVal str As String, ByVal dist As RichTextBoxFinds)
        Dim startPos As Integer
        Dim endPos As Integer

        With RichTextBox1
            ' Moves the caret past the current selection so a repeated search does not find the
            ' same match again; -1 as the end searches to the end of the text.
            If dist = RichTextBoxFinds.None Then
                .SelectionStart = .SelectionStart + .SelectionLength
                .SelectionLength = 0
                startPos = .SelectionStart
                endPos = -1
            Else
                startPos = 0
                endPos = .SelectionStart
            End If

            ' Find selects the match when it succeeds and returns -1 when the range holds none.
            If .Find(str, startPos, endPos, dist) = -1 Then
                MessageBox.Show("""" & str & """ は見つかりませんでした")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Toggles following of the open file, keeping the menu item, toolbar button, watchers, timer
    ''' and notice buttons in step.
    ''' </summary>
    Private Sub fileWatch()
        Dim b As Boolean = Not ToolButtonFileWatch.Checked

        MenuFileWatch.Checked = b
        ToolButtonFileWatch.Checked = b

        If b Then
            ' The watcher sees only a file with this name inside the log directory.
            Watcher.Filter = New IO.FileInfo(StatusLabelFileName.Text).Name
            Watcher.Path = instDirName & dirName

            ForceUpdateTimer.Interval = Config.UpdateInterval

            If CanWatchMailLog Then MailWatcher.Path = instDirName & mailDirName

            setSoundEnabled(True)
            setBouyomiEnabled(True)
            setGrowlEnabled(True)

            ' Sound is switched on automatically only when auto-play is set; speech and Growl stay
            ' as the user leaves them.
            If Config.IsAutoPlaySound Then
                ToolButtonSound.Checked = True
            End If

            With StatusLabelAutoScroll
                .Visible = True
                .ForeColor = Color.Black
            End With
            ' Watching starts at the newest lines with auto-scroll on.
            IsAutoScroll = True
        Else
            ' Turning off also unchecks sound, speech and Growl and clears the unread marker and
            ' title asterisk.
            setSoundEnabled(False)
            setBouyomiEnabled(False)
            setGrowlEnabled(False)
            ToolButtonSound.Checked = False
            ToolButtonBouyomi.Checked = False
            ToolButtonGrowl.Checked = False
            StatusLabelAutoScroll.Visible = False
            IsUnread = False

            Me.Text = ApplicationName
        End If

        ' ForceUpdateTimer runs only while watching and when forced updates are enabled.
        Watcher.EnableRaisingEvents = b
        ForceUpdateTimer.Enabled = b AndAlso Config.IsForceUpdate

        If CanWatchMailLog Then MailWatcher.EnableRaisingEvents = b

    End Sub

    ''' <summary>
    ''' Only flips the sound button; PlayAlartSound reads its Checked state.
    ''' </summary>
    Private Sub SoundPlayable()
        Dim chk As Boolean = Not ToolButtonSound.Checked

        ToolButtonSound.Checked = chk
    End Sub

    Private Sub fileWatchChanged(ByVal source As System.Object, ByVal e As System.IO.FileSystemEventArgs)
        ' Any event other than a change to the file shown in the status bar is ignored; for that
        ' file, pos 0 selects OpenLogFile's incremental read.
        If Not (e.ChangeType = IO.WatcherChangeTypes.Changed AndAlso StatusLabelFileName.Text.Equals(e.FullPath)) Then Exit Sub

        OpenLogFile(StatusLabelFileName.Text, 0)
    End Sub

    ''' <summary>
    ''' Lets the user pick characters from the loaded log's player list and filters the view by
    ''' them.
    ''' </summary>
    Public Sub FilterName()
        Dim infP As PlayerInfoList = LogList.PlayerList
        Dim LastList As CharacterList = CharNameFilter.Characters
        Dim result As DialogResult
        ' Recorded before the dialog so the filter is registered or withdrawn only when the list
        ' crosses between empty and non-empty; going from 2 names to 3 just replaces the list.
        Dim hasFilter = (CharNameFilter.Characters.Count > 0)

        Using NDialog As New NameFilterDialog
            result = NDialog.ShowDialog(Me, infP, LastList)

            If result = Windows.Forms.DialogResult.OK Then
                LastList = NDialog.CharaList
                CharNameFilter.Characters = LastList
                If LastList.Count > 0 Then
                    If Not hasFilter Then
                        AddFilter(CharNameFilter)
                        ToolButtonNameFilter.Checked = True
                    End If
                Else
                    If hasFilter Then
                        RemoveFilter(CharNameFilter)
                        ToolButtonNameFilter.Checked = False
                    End If
                End If
                ' Runs after any OK, so an edited but still non-empty list is applied too.
                ApplyFilter()
            End If
        End Using
    End Sub

#End Region

#Region "Options"

    ''' <summary>
    ''' Shows the option dialog and applies only what it reports as changed: formatter settings,
    ''' filters, opacity, start-up listener, timer, Growl and hotkey.
    ''' </summary>
    Private Sub openOptionDialog(Optional ByVal DefaultTab As Integer = 0)
        Dim OptionDialog As New OptionDialog

        If DefaultTab = 1 Then OptionDialog.TabControl.SelectedTab = OptionDialog.TabKeyword

        ' Speech is closed while the dialog is open and restarted at the end.
        Dim BouyomiChanActivated As Boolean = Not (BouyomiChan Is Nothing)

        If BouyomiChanActivated Then
            ActivateBouyomi(False)
        End If

        ' Cancel leaves everything as it was; any other result applies the edited settings.
        If OptionDialog.ShowDialog(Me, Config) <> Windows.Forms.DialogResult.Cancel Then

            'Configを更新
            Config = OptionDialog.Config

            ' Saved before anything is applied, so the settings file holds the edits even if
            ' applying one of them fails.
            Config.SaveToFile(ConfigPath + "\" + ConfigName)

            Formatter.SetColorConfig(Config.Color)
            Formatter.SetMyCharacters(Config.Character.MyCharacters)
            Formatter.SetKeyword(Config.Keyword.Keywords)
            Formatter.Font = Config.Font

            ' LogFormat is handed to Formatter only when it changed.
            If OptionDialog.IsLogFormatChanged Then
                Formatter.LogFormat = Config.LogFormat
            End If

            LogList.SortType = Config.SortType

            TopMost = Config.TopMost
            MenuTopMost.Checked = Config.TopMost

            ' Turning Growl off in the options also stops a running Growl connection.
            If Not Config.Notify.Growl.UseGrowl AndAlso Not growlClient Is Nothing Then
                ActivateGrowl(False)
                ToolButtonGrowl.Checked = False
            End If
            ToolButtonGrowl.Visible = Config.Notify.Growl.UseGrowl

            If OptionDialog.IsFontChanged Then
                LineHeight = GetLineHeight(Config.Font)
            End If

            ' Collects whether the registered filters or their inputs changed, so ApplyFilter runs
            ' at most once.
            Dim needApplyFilters As Boolean = False

            If OptionDialog.IsDontFilterMeChanged Then
                If Config.DontFilterMe Then
                    AddFilter(MyFilter)
                Else
                    RemoveFilter(MyFilter)
                End If
                needApplyFilters = True
            End If

            If OptionDialog.IsMyCharacterChanged Then
                MyFilter.MyCharacters = Config.Character.MyCharacters
                ' A changed list of own characters needs refiltering only while MyFilter is
                ' registered, which DontFilterMe controls; the friend and keyword lists below
                ' follow the same rule.
                needApplyFilters = needApplyFilters OrElse Config.DontFilterMe
            End If

            If OptionDialog.IsPartnerCharacterChanged Then
                LogInfo.PartnerList = Config.Character.PartnerCharacters
            End If

            If OptionDialog.IsDontFilterFriendChanged Then
                If Config.DontFilterFriend Then
                    AddFilter(FriendFilter)
                Else
                    RemoveFilter(FriendFilter)
                End If
                needApplyFilters = True
            End If

            If OptionDialog.IsFriendCharacterChanged Then
                FriendFilter.FriendCharacters = Config.Character.FriendCharacters
                needApplyFilters = needApplyFilters OrElse Config.DontFilterFriend
            End If

            If OptionDialog.IsDontFilterKeywordChanged Then
                If Config.DontFilterKeyword Then
                    AddFilter(KeyWordFilter)
                Else
                    RemoveFilter(KeyWordFilter)
                End If
                needApplyFilters = True
            End If

            If OptionDialog.IsKeywordsChanged Then
                KeyWordFilter.Keywords = Config.Keyword.Keywords
                needApplyFilters = needApplyFilters OrElse Config.DontFilterKeyword
            End If


            If OptionDialog.IsDontFilterJoinPartyChanged Then
                If Config.DontFilterJoinParty Then
                    AddFilter(PartyJoinFilter)
                Else
                    RemoveFilter(PartyJoinFilter)
                End If
                needApplyFilters = True
            End If

            ' Refiltering re-renders anyway, so a plain re-render is done only when no refilter
            ' was needed but something that affects rendering changed.
            If needApplyFilters Then
                ApplyFilter()
            ElseIf OptionDialog.IsColorChanged OrElse _
                OptionDialog.IsMyCharacterChanged OrElse _
                OptionDialog.IsPartnerCharacterChanged OrElse _
                OptionDialog.IsDontFilterMeChanged OrElse _
                (Config.DontFilterFriend AndAlso OptionDialog.IsFriendCharacterChanged) OrElse _
                OptionDialog.IsDontFilterFriendChanged OrElse _
                OptionDialog.IsKeywordsChanged OrElse _
                OptionDialog.IsDontFilterKeywordChanged OrElse _
                OptionDialog.IsDontFilterJoinPartyChanged OrElse _
                OptionDialog.IsFontChanged OrElse _
                OptionDialog.IsSortTypeChanged OrElse _
                OptionDialog.IsLogFormatChanged Then
                RefleshRichText()
            End If

            ' The background color belongs to the box, not the RTF, so it is set directly.
            If OptionDialog.IsBackColorChanged Then RichTextBox1.BackColor = Config.Color.BackColor

            If OptionDialog.IsOpacityChanged Then
                If Config.UseOpacity Then
                    Me.Opacity = Config.Opacity
                Else
                    Me.Opacity = 1
                End If
                MenuUseOpacity.Checked = Config.UseOpacity
            End If
            ' Keeps the start-up listener in step with the setting: stopped when CanStartUpNext is
            ' on, otherwise started, creating the event first if none exists yet.
            If Config.CanStartUpNext Then
                StopBackgroundWorker()
            Else
                If WaitEvent Is Nothing Then
                    ' Created unsignalled and auto-resetting, so each Set wakes the waiting worker
                    ' once.
                    WaitEvent = New EventWaitHandle(False, EventResetMode.AutoReset, EventName)
                End If
                StartBackgroundWorker()
            End If

            ' Interval and running state are set again only when the forced-update settings
            ' changed; the timer still runs only while watching.
            If OptionDialog.IsForceUpdateConditionChanged Then
                ForceUpdateTimer.Interval = Config.UpdateInterval
                ForceUpdateTimer.Enabled = ToolButtonFileWatch.Checked AndAlso Config.IsForceUpdate
            End If

            ' Growl is restarted with the new host, port and password only if it was running.
            If OptionDialog.IsGrowlConfigChanged Then
                If Not growlClient Is Nothing Then
                    ActivateGrowl(False)
                    ActivateGrowl(True)
                End If
            End If

            'ホットキーの登録
            Dim ret As Boolean
            Dim key As KeyInfo = Config.Key.ActivateKey


            ' With the hotkey on, an old registration is dropped when the key changed, and a
            ' registration is made when none stands.
            If Config.Key.UseActivateHotkey Then
                If IsRegistedHotKey AndAlso OptionDialog.IsActivateKeyChanged Then
                    ret = hkr.UnregistHotKey
                    IsRegistedHotKey = False
                End If

                ' Registers unless a registration stands for an unchanged key: registered and
                ' unchanged does nothing; registered and changed, or not registered, registers the
                ' new key.
                If Not (IsRegistedHotKey And Not OptionDialog.IsActivateKeyChanged) Then
                    ret = hkr.RegistHotKey(key.Key, key.Modifier)
                    If Not ret And Not Config.Key.IgnoreRegistHotkeyError Then
                        MsgBox("ホットキーの登録に失敗しました", MsgBoxStyle.Critical, "ろぐびゅわ")
                    End If
                    IsRegistedHotKey = ret
                End If
            Else
                ' With the hotkey off, a standing registration is removed.
                If IsRegistedHotKey Then
                    ret = hkr.UnregistHotKey
                    IsRegistedHotKey = False
                End If
            End If

        End If

        ' Speech is restarted after the dialog whether or not it was cancelled.
        If BouyomiChanActivated Then
            ActivateBouyomi(True)
        End If

        OptionDialog.Dispose()
    End Sub
#End Region

#Region "Alert"

    ''' <summary>
    ''' Plays at most one sound per announced line, trying in order: keyword, friend, then the chat
    ''' type's own sound.
    ''' </summary>
    Private Sub PlayAlartSound(ByVal sender As Object, ByVal e As LogEventArgs)
        Dim inf As LogInfo = e.LogInfo

        If Not ToolButtonSound.Checked Then Exit Sub
        ' Own lines are silent unless sounds for own lines are allowed.
        If Not Config.Sound.isPlayableMe AndAlso inf.Character.IsContained(Config.Character.MyCharacters) Then Exit Sub

        ' The first enabled keyword that matches decides the sound: its own file, or the shared
        ' keyword sound.
        If Config.Sound.isPlayableKeyword Then
            For Each kw As Keyword In Config.Keyword.Keywords
                If kw.Enabled AndAlso kw.Match(inf.Contents).Success Then
                    If kw.UseOwnSound Then
                        PlaySound(kw.SoundFileName)
                    Else
                        PlaySound(Config.Sound.SoundFileNameKeyword)
                    End If
                    Exit Sub
                End If
            Next
        End If

        ' A friend's line sounds only when friend sounds are on and enabled for that chat type.
        If Config.Sound.isPlayableFriend AndAlso inf.Character.IsContained(Config.Character.FriendCharacters) AndAlso Config.Sound.isPlayableFriends(inf.ChatType) Then
            PlaySound(Config.Sound.SoundFileNameFriend)
            Exit Sub
        End If

        ' The last step: the chat type's own sound, if that type is set to play.
        If Config.Sound.isPlayables(inf.ChatType) Then
            PlaySound(Config.Sound.SoundFileNames(inf.ChatType))
        End If
    End Sub

    ''' <summary>
    ''' An empty path or a missing file plays the system beep instead.
    ''' </summary>
    Private Sub PlaySound(ByVal path As String)
        If path.Equals("") Then
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
        ElseIf (New IO.FileInfo(path)).Exists Then
            My.Computer.Audio.Play(path)
        Else
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
        End If
    End Sub

    ''' <summary>
    ''' Flashes only for Auto updates that arrive while another window is active.
    ''' </summary>
    Private Sub FlashWindow(ByVal sender As Object, ByVal e As LogEventArgs)
        If e.UpdateType <> UpdateType.Auto OrElse e.ActiveForm Then Exit Sub

        Dim inf As LogInfo = e.LogInfo
        If Not Config.Flash.IsFlashWindow Then Exit Sub

        If inf.Character.IsContained(Config.Character.MyCharacters) Then
            ' An own line can stop a flash already running instead of starting one.
            If Config.Flash.NoFlashWindowByMine Then NoFlashWindow(Me.Handle)
        Else
            ' The first matching rule flashes: keyword, then friend for that chat type, then the
            ' chat type itself.
            If Config.Flash.IsFlashWindowKeyword AndAlso inf.IsMatched(Config.Keyword.Keywords) Then
                FlashWindow(Me.Handle)
            ElseIf Config.Flash.IsFlashWindowFriend AndAlso inf.Character.IsContained(Config.Character.FriendCharacters) AndAlso Config.Flash.IsFlashWindowFriends(inf.ChatType) Then
                FlashWindow(Me.Handle)
            ElseIf Config.Flash.IsFlashWindows(inf.ChatType) Then
                FlashWindow(Me.Handle)
            End If
        End If
    End Sub

#End Region

#Region "Search Dialog"

    ''' <summary>
    ''' Modal; the search dialog works against this form while it is shown.
    ''' </summary>
    Public Sub openSearchDialog()
        Dim frmSearch As New SearchDialog
        frmSearch.ShowDialog(Me)
        frmSearch.Dispose()
    End Sub

    ''' <summary>
    ''' Opens grep on the log directory; a clicked result opens the matching file through
    ''' GrepResultClicked.
    ''' </summary>
    Public Sub openGrepDialog()
        Dim frmGrep As New GrepDialog With {.Path = instDirName + dirName}
        AddHandler frmGrep.ResultClick, AddressOf GrepResultClicked
        frmGrep.ShowDialog(Me)
        RemoveHandler frmGrep.ResultClick, AddressOf GrepResultClicked
        frmGrep.Dispose()
        GC.Collect(2)
    End Sub

    Private Sub GrepResultClicked(ByVal str As String, ByVal pos As Integer)
        ' Halves the position and subtracts one: pos 10 becomes 4, and pos 7 becomes CInt(2.5) = 2
        ' by banker's rounding. A pos other than -1 opens a file that is not already shown as a
        ' fixed log.
        OpenLogFile(instDirName & dirName & "\" & str, CInt(pos / 2 - 1))
    End Sub

#End Region

#Region "LogFile Utility"


    ''' <summary>
    ''' Writes the loaded entries through LogList.SaveToFile under a name the user picks, suggesting
    ''' the current file's name.
    ''' </summary>
    Private Sub ExportLogFile()

        Dim SFD As New SaveFileDialog
        SFD.Title = ""
        SFD.Filter = "テキストファイル|*.txt"
        SFD.FileName = New IO.FileInfo(StatusLabelFileName.Text).Name
        SFD.OverwritePrompt = True
        SFD.CheckPathExists = True
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            LogList.SaveToFile(SFD.FileName)
            MsgBox("エクスポートしました。", MsgBoxStyle.Information, ApplicationName)
        End If

    End Sub

    ''' <summary>
    ''' Opens the log directory in the shell after checking that it exists.
    ''' </summary>
    Private Sub OpenLogDirectory()
        Dim tgt As String = String.Format("{0}{1}", instDirName, dirName)
        If Not New IO.DirectoryInfo(tgt).Exists Then
            MsgBox("チャットログフォルダが見つかりません: " & tgt, MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        Process.Start(tgt)
    End Sub

    ''' <summary>
    ''' Process.Start on a file path opens it in whatever program the shell associates with its
    ''' type.
    ''' </summary>
    Private Sub OpenLogFileWithEditer()
        Dim tgt As String = StatusLabelFileName.Text
        If Not New IO.FileInfo(tgt).Exists Then
            MsgBox("チャットログが見つかりません: " & tgt, MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        Process.Start(tgt)
    End Sub
#End Region

#Region "util"

    ''' <summary>
    ''' Maps the caret's display line to its LogList entry; Nothing when no log is loaded.
    ''' </summary>
    Public Function GetCurrentLineLogInfo() As LogInfo
        If LogList.Count = 0 Then Return Nothing

        Dim CurrentLine As Integer = RichTextBox1.GetCurrentLineNumber()
        Dim Position As Integer = LogList.GetPositionFromIndex(CurrentLine)
        Return LogList.Item(Position)
    End Function

    ''' <summary>
    ''' Reads one value from HKEY_LOCAL_MACHINE and returns an empty string when the key is missing.
    ''' </summary>
    Private Function getRegistry(ByVal key As String, ByVal valueName As String) As String
        Dim str As String = ""
        Dim reg As Microsoft.Win32.RegistryKey

        ' Opened read-only; OpenSubKey returns Nothing when the key does not exist, which leaves
        ' the empty result.
        reg = My.Computer.Registry.LocalMachine.OpenSubKey(key, False)

        If Not reg Is Nothing Then
            str = reg.GetValue(valueName)
            reg.Close()
        End If

        Return str
    End Function

    Private Sub setClipboard(ByVal str As String)
        ' Puts plain text on the clipboard; CopyName, CopyContents and the copy commands all go
        ' through here.
        System.Windows.Forms.Clipboard.SetDataObject(str)
    End Sub

    ''' <summary>
    ''' Overload taking a window handle; the LogInserted handler of the same name decides when to
    ''' call it.
    ''' </summary>
    Private Sub FlashWindow(ByVal hWnd As IntPtr)
        Dim uInfo As FLASHWINFO = Nothing
        uInfo.cbSize = Len(uInfo)
        ' Caption and taskbar flash until the window comes to the foreground.
        uInfo.dwFlags = FLASH_ALL Or FLASH_TIMERNOFG
        uInfo.hWnd = hWnd
        ' Flash count and interval in milliseconds for FlashWindowEx.
        uInfo.uCount = 10
        uInfo.dwTimeout = 500
        FlashWindowEx(uInfo)
        uInfo = Nothing
    End Sub

    ''' <summary>
    ''' Called for the user's own lines so that writing a reply can end a flash started by others.
    ''' </summary>
    Private Sub NoFlashWindow(ByVal hWnd As IntPtr)
        Dim uInfo As FLASHWINFO = Nothing
        uInfo.cbSize = Len(uInfo)
        ' Stops any flashing and returns the window to its normal state.
        uInfo.dwFlags = FLASH_STOP
        uInfo.hWnd = hWnd
        FlashWindowEx(uInfo)
        uInfo = Nothing
    End Sub

#End Region

#Region "setEnabled"
    ''' <summary>
    ''' Switches a group of commands together; each set helper below drives every control that
    ''' offers one command, so menu, toolbar and context menu stay in step.
    ''' </summary>
    Private Sub setAllEnabled(ByVal b As Boolean)
        setOpenEnabled(b)
        setLogFileOpenEnabled(b)
        setFindEnabled(b)
        setCopyEnabled(b)
        setRefreshEnabled(b)
        setFileWatchEnabled(b)
        setSoundEnabled(b)
        setIdEnabled(b)
        setNameFilterEnabled(b)
        setGrepEnabled(b)
        setOptionEnabled(b)
        setGoogleSearchEnabled(b)
        setExportEnabled(b)
        setCopyContentsEnabled(b)
    End Sub

    Private Sub setOpenEnabled(ByVal b As Boolean)
        MenuOpen.Enabled = b
        ToolButtonOpen.Enabled = b
    End Sub

    Private Sub setLogFileOpenEnabled(ByVal b As Boolean)
        MenuOpenLogFile.Enabled = b
    End Sub

    Private Sub setExportEnabled(ByVal b As Boolean)
        MenuExport.Enabled = b
    End Sub

    Private Sub setCopyEnabled(ByVal b As Boolean)
        MenuCopy.Enabled = b
        ToolButtonCopy.Enabled = b
        CMenuCopy.Enabled = b
    End Sub

    Private Sub setCopyNameEnabled(ByVal b As Boolean)
        MenuCopyName.Enabled = b
        CMenuCopyName.Enabled = b
    End Sub

    Private Sub setCopyContentsEnabled(ByVal b As Boolean)
        MenuCopyContents.Enabled = b
        CMenuCopyContents.Enabled = b
    End Sub

    Private Sub setFindEnabled(ByVal b As Boolean)
        MenuSearch.Enabled = b
        ToolButtonSearch.Enabled = b
    End Sub

    Private Sub setRefreshEnabled(ByVal b As Boolean)
        MenuRefresh.Enabled = b
        ToolButtonRefresh.Enabled = b
    End Sub

    Private Sub setFileWatchEnabled(ByVal b As Boolean)
        MenuFileWatch.Enabled = b
        ToolButtonFileWatch.Enabled = b
    End Sub

    Private Sub setSoundEnabled(ByVal b As Boolean)
        ToolButtonSound.Enabled = b
    End Sub

    Private Sub setOptionEnabled(ByVal b As Boolean)
        MenuOption.Enabled = b
    End Sub

    Private Sub setGrepEnabled(ByVal b As Boolean)
        MenuGrep.Enabled = b
    End Sub

    Private Sub setIdEnabled(ByVal b As Boolean)
        ToolButtonId.Enabled = b
    End Sub

    Private Sub SetIdChecked(ByVal b As Boolean)
        ToolButtonId.Checked = b
    End Sub

    Private Sub setNameFilterEnabled(ByVal b As Boolean)
        ToolButtonNameFilter.Enabled = b
    End Sub

    Private Sub setNameFilterChecked(ByVal b As Boolean)
        ToolButtonNameFilter.Checked = b
    End Sub

    ''' <summary>
    ''' Enables or disables every chat-type toggle together, as OpenLogFile does around a load.
    ''' </summary>
    Private Sub setFilterTypeEnabled(ByVal b As Boolean)
        ToolButtonFilterA.Enabled = b
        ToolButtonFilterF.Enabled = b
        ToolButtonFilterH.Enabled = b
        ToolButtonFilterG.Enabled = b
        ToolButtonFilterC.Enabled = b
        ToolButtonFilterQ.Enabled = b
        ToolButtonFilterP.Enabled = b
        ToolButtonFilterSystem.Enabled = b
    End Sub

    Private Sub setMenuFilterEnabled(ByVal b As Boolean)
        MenuFilter.Enabled = b
    End Sub

    ''' <summary>
    ''' OpenLogFile unchecks these when it resets the view and checks System and A again at the end.
    ''' </summary>
    Private Sub setFilterTypeChecked(ByVal b As Boolean)
        ToolButtonFilterA.Checked = b
        ToolButtonFilterF.Checked = b
        ToolButtonFilterH.Checked = b
        ToolButtonFilterG.Checked = b
        ToolButtonFilterC.Checked = b
        ToolButtonFilterQ.Checked = b
        ToolButtonFilterP.Checked = b
        ToolButtonFilterSystem.Checked = b
    End Sub

    Private Sub setGoogleSearchEnabled(ByVal b As Boolean)
        CMenuGoogleSearch.Enabled = b
    End Sub

    Private Sub setBouyomiEnabled(ByVal b As Boolean)
        ToolButtonBouyomi.Enabled = b
    End Sub

    Private Sub setGrowlEnabled(ByVal b As Boolean)
        ToolButtonGrowl.Enabled = b
    End Sub
#End Region

#Region "Filter"

    ''' <summary>
    ''' Measures one line of the font as the vertical distance from the first character to the start
    ''' of the second line in a throwaway box.
    ''' </summary>
    Private Function GetLineHeight(ByVal targetFont As Font) As Integer
        Using RTB As New RichTextBox
            RTB.Font = targetFont
            RTB.Text = ControlChars.CrLf
            Return RTB.GetPositionFromCharIndex(1).Y - RTB.GetPositionFromCharIndex(0).Y
        End Using
    End Function

    ''' <summary>
    ''' One handler for every chat-type button: flips the button, finds its filter and applies the
    ''' change at once.
    ''' </summary>
    Private Sub ToolButtonFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonFilterA.Click, ToolButtonFilterF.Click, ToolButtonFilterG.Click, ToolButtonFilterH.Click, ToolButtonFilterP.Click, ToolButtonFilterQ.Click, ToolButtonFilterC.Click, ToolButtonFilterSystem.Click
        Dim btn As ToolStripButton = DirectCast(sender, ToolStripButton)
        ' The button toggles its own Checked state; checked means its filter is registered with
        ' LogList.
        btn.Checked = Not btn.Checked
        Dim filter As IFilter = Nothing
        If sender Is ToolButtonFilterSystem Then
            filter = SystemFilter
        ElseIf sender Is ToolButtonFilterA Then
            filter = AFilter
        ElseIf sender Is ToolButtonFilterF Then
            filter = FFilter
        ElseIf sender Is ToolButtonFilterH Then
            filter = HFilter
        ElseIf sender Is ToolButtonFilterG Then
            filter = GFilter
        ElseIf sender Is ToolButtonFilterC Then
            filter = CFilter
        ElseIf sender Is ToolButtonFilterQ Then
            filter = QFilter
        ElseIf sender Is ToolButtonFilterP Then
            filter = PFilter
        End If

        ' Queued and then committed by ApplyFilter in the same click.
        If btn.Checked Then
            AddFilter(filter)
        Else
            RemoveFilter(filter)
        End If
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Uses the menu item's Checked state as it stands in the click event; checked means the NPC
    ''' filter is registered.
    ''' </summary>
    Private Sub MenuChatFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNpcChatFilter.Click
        Dim ch As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        Dim filter As IFilter = Nothing
        If sender Is MenuNpcChatFilter Then
            filter = NpcFilter
        End If

        If ch.Checked Then
            AddFilter(filter)
        Else
            RemoveFilter(filter)
        End If
        ApplyFilter()
    End Sub


    ''' <summary>
    ''' Filter changes waiting for ApplyFilter; emptied each time it runs.
    ''' </summary>
    Private TmpAddFilters As New List(Of IFilter)
    Private TmpRemoveFilters As New List(Of IFilter)

    ''' <summary>
    ''' Only queues the filter; callers follow with ApplyFilter, or leave it to a later call.
    ''' </summary>
    Private Sub AddFilter(ByVal filter As IFilter)
        TmpAddFilters.Add(filter)
    End Sub

    Private Sub RemoveFilter(ByVal filter As IFilter)
        TmpRemoveFilters.Add(filter)
    End Sub

    ''' <summary>
    ''' Commits the queued filter changes, re-renders the text and keeps the caret on the same log
    ''' entry.
    ''' </summary>
    Private Sub ApplyFilter()

        Dim P As Point = RichTextBox1.GetPosition()
        ' caretPosition is the caret's position in LogList. Subtracting the count before it leaves
        ' P.Y as an offset that survives reapplying the filters.
        Dim caretPosition As Integer = LogList.GetPositionFromIndex(P.Y)

        '選択位置の現在位置の計算
        P.Y -= LogList.GetCountBefore(False, caretPosition)

        ' Adds are committed before removes, so a filter queued both ways ends up removed.
        For Each filter As IFilter In TmpAddFilters
            LogList.AddFilter(filter)
        Next

        For Each filter As IFilter In TmpRemoveFilters
            LogList.RemoveFilter(filter)
        Next

        ' Recomputes which entries are filtered under the new set.
        LogList.ReapplyFilter()

        ' The caret line moves by however much the count before its entry changed; a count of 10
        ' before and 14 after moves P.Y four lines down.
        P.Y += LogList.GetCountBefore(False, caretPosition)

        RichTextBox1.BeginUpdate()
        RichTextBox1.Rtf = Formatter.RTF
        RichTextBox1.SetPosition(P)
        RichTextBox1.EndUpdate()

        ' Clearing here makes each queued change apply once.
        TmpAddFilters.Clear()
        TmpRemoveFilters.Clear()
    End Sub

#End Region

#Region "GoogleSearch"

    Private Sub CMenuGoogleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuGoogleSearch.Click
        execGoogleSearch(RichTextBox1.SelectedText.Trim)
    End Sub


    ''' <summary>
    ''' The query is percent-encoded as UTF-8 and the whole result upper-cased, so an escape such as
    ''' %e3 becomes %E3 and plain ASCII letters become capitals.
    ''' </summary>
    Private Sub execGoogleSearch(ByVal query As String)
        Process.Start("""" & String.Format(url, System.Web.HttpUtility.UrlEncode(query, utf8Enc).ToUpper()) & """")
    End Sub


#End Region

#Region "AutoScroller"
    ''' <summary>
    ''' Decides auto-scroll from how far the view is from the end where new lines appear; also runs
    ''' on resize, and does nothing unless the file is being watched.
    ''' </summary>
    Private Sub RichTextBox1_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.VScroll, RichTextBox1.Resize
        If IsIgnoreScroll OrElse Not Watcher.EnableRaisingEvents Then Exit Sub


        Dim Position As Integer
        Select Case Config.SortType
            Case SortType.AscendingOrder
                Position = RichTextBox1.GetVScrollPositionFromBottom()
            Case SortType.DescendingOrder
                Position = RichTextBox1.GetVScrollPositionFromTop()
            Case Else
                Position = 0
        End Select

        ' More than three lines away switches auto-scroll off; with LineHeight 15 the limit is 45,
        ' so 50 turns it off and 30 keeps it on. Coming back within range also clears the unread
        ' marker.
        If Position > 3 * LineHeight Then
            IsAutoScroll = False
            StatusLabelAutoScroll.ForeColor = Color.Gray
        Else
            IsAutoScroll = True
            StatusLabelAutoScroll.ForeColor = Color.Black
            If IsUnread Then
                IsUnread = False
                Me.Text = ApplicationName
            End If
        End If
    End Sub

#End Region

#Region "Mail"
    ''' <summary>
    ''' Shows a newly created mail file as one log entry built from its first five lines.
    ''' </summary>
    Private Sub MailWatchCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        If e.ChangeType <> IO.WatcherChangeTypes.Created Then Exit Sub

        Dim strings As New List(Of String)


        'たまに、読み込めない
        ' Reads the whole file again, from a cleared list, until it has five lines: the game may
        ' still be writing or holding it. Read errors are swallowed and retried. A file that is
        ' still short after ten tries, a second or so, is not shown.
        Dim tries As Integer = 0
        Do
            strings.Clear()
            Try
                LoadFromFile(e.FullPath, strings, 0)
            Catch ex As Exception

            End Try
            tries += 1
            If strings.Count < 5 Then Threading.Thread.Sleep(100)
        Loop While strings.Count < 5 AndAlso tries < 10
        If strings.Count < 5 Then Exit Sub

        ' The five lines go to LogInfo in file order; mail is not announced through LogInserted.
        Dim inf As New LogInfo(strings(0), strings(1), strings(2), strings(3), strings(4))
        LogList.Add(inf)

        InsertLine(RichTextBox1, inf, Config.SortType = SortType.DescendingOrder)
    End Sub
#End Region

#Region "ForceUpdater"
    Private Sub ForceUpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForceUpdateTimer.Tick
        OpenLogFile(StatusLabelFileName.Text, 0)
    End Sub

#End Region

#Region "CopyName"

    ''' <summary>
    ''' Copies the unique speaker names of the selected lines, each followed by the configured
    ''' honorific.
    ''' </summary>
    Private Sub CopyName()
        Dim t_start As Integer
        Dim t_end As Integer
        Dim l_start As Integer
        Dim l_end As Integer
        Dim p_start As Integer
        Dim p_end As Integer
        Dim p_step As Integer

        With RichTextBox1
            t_start = .SelectionStart
            t_end = .SelectionStart + .SelectionLength

            l_start = .GetLineFromCharIndex(t_start)
            l_end = .GetLineFromCharIndex(t_end)

            '改行の行頭選択の脳内判定
            If t_end = .GetFirstCharIndexFromLine(l_end) Then
                ' A selection that ends exactly at the start of a line stops at the line before:
                ' selecting two whole lines with their line breaks ends on the first character of
                ' the next line, which would otherwise count as a third.
                l_end -= 1
            End If

            p_start = LogList.GetPositionFromIndex(l_start)
            p_end = LogList.GetPositionFromIndex(l_end)
            p_step = 1

            ' In descending order display lines run from newest to oldest, so LogList is walked
            ' backwards.
            If Config.SortType = SortType.DescendingOrder Then
                p_step = -1
                ' Clamped so a display line past the last entry, such as a trailing empty line,
                ' does not index past LogList.
                p_start = Math.Min(p_start, LogList.Count - 1)
            Else
                p_end = Math.Min(p_end, LogList.Count - 1)
            End If

            ' With CopyByAscendingAlways the range is swapped and walked forwards, so names come
            ' out in log order.
            If Config.CopyByAscendingAlways AndAlso Config.SortType = SortType.DescendingOrder Then
                Dim tmp As Integer = p_start
                p_start = p_end
                p_end = tmp
                p_step = 1
            End If

        End With

        Dim names As New List(Of String)


        Dim str As String = String.Empty
        Dim inf As LogInfo = Nothing
        For i As Integer = p_start To p_end Step p_step
            inf = LogList.Item(i)
            ' Filtered entries and message entries are skipped; each name is kept once, in order
            ' of first appearance.
            If inf.isFiltered OrElse inf.IsMessage Then
                Continue For
            End If

            If Not names.Contains(inf.Name) Then
                names.Add(inf.Name)
            End If
        Next

        ' With names A and B and honorific X the result is AX、BX; with no names the clipboard
        ' receives an empty string.
        str = String.Join(Config.Honorific + "、", names.ToArray)
        If Not String.IsNullOrEmpty(str) Then str += Config.Honorific
        setClipboard(str)

    End Sub

    ''' <summary>
    ''' Copies the contents of the selected, unfiltered entries, one per line, using the same
    ''' selection-to-entry mapping as CopyName.
    ''' </summary>
    Private Sub CopyContents()
        Dim t_start As Integer
        Dim t_end As Integer
        Dim l_start As Integer
        Dim l_end As Integer
        Dim p_start As Integer
        Dim p_end As Integer
        Dim p_step As Integer

        With RichTextBox1
            t_start = .SelectionStart
            t_end = .SelectionStart + .SelectionLength

            l_start = .GetLineFromCharIndex(t_start)
            l_end = .GetLineFromCharIndex(t_end)

            '改行の行頭選択の脳内判定
            If t_end = .GetFirstCharIndexFromLine(l_end) Then
                l_end -= 1
            End If


            p_start = LogList.GetPositionFromIndex(l_start)
            p_end = LogList.GetPositionFromIndex(l_end)
            p_step = 1

            If Config.SortType = SortType.DescendingOrder Then
                p_step = -1

                p_start = Math.Min(p_start, LogList.Count - 1)
            Else
                p_end = Math.Min(p_end, LogList.Count - 1)
            End If

            If Config.CopyByAscendingAlways AndAlso Config.SortType = SortType.DescendingOrder Then
                Dim tmp As Integer = p_start
                p_start = p_end
                p_end = tmp
                p_step = 1
            End If
        End With

        Dim str As String = String.Empty
        Dim inf As LogInfo = Nothing
        For i As Integer = p_start To p_end Step p_step
            inf = LogList.Item(i)
            If inf.isFiltered Then
                Continue For
            End If
            ' Each entry adds its contents and a CrLf; TrimEnd below removes the trailing one.
            str += inf.Contents + ControlChars.CrLf
        Next
        str = str.TrimEnd() '最後に改行が追加されるのを消しておく

        setClipboard(str)

    End Sub

#End Region

#Region "BouyomiChan"

    ''' <summary>
    ''' The button toggles its own state and passes it to ActivateBouyomi.
    ''' </summary>
    Private Sub ToolButtonBouyomi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonBouyomi.Click

        Dim tmp As ToolStripButton = DirectCast(sender, ToolStripButton)
        tmp.Checked = Not tmp.Checked

        ActivateBouyomi(tmp.Checked)
    End Sub

    ''' <summary>
    ''' Nothing while speech is off; OpenLogFile and openOptionDialog test this to know whether to
    ''' restart it.
    ''' </summary>
    Private BouyomiChan As BouyomiChanClient

    ''' <summary>
    ''' Creates the client and subscribes AddTalkTask, or unsubscribes, stops what is being read and
    ''' disposes it; repeated calls with the same value do nothing.
    ''' </summary>
    Private Sub ActivateBouyomi(ByVal b As Boolean)
        If b Then
            If BouyomiChan Is Nothing Then
                BouyomiChan = New BouyomiChanClient()
                AddHandler Me.LogInserted, AddressOf AddTalkTask
            End If
        Else
            If Not BouyomiChan Is Nothing Then
                RemoveHandler Me.LogInserted, AddressOf AddTalkTask

                Try
                    ' Queued and current speech is cleared only while something is playing.
                    If BouyomiChan.NowPlaying Then
                        BouyomiChan.ClearTalkTasks()
                        BouyomiChan.SkipTalkTask()
                    End If
                    BouyomiChan.Dispose()
                Catch ex As Exception
                    ' A second Dispose attempt after any failure, with its own errors swallowed.
                    Try
                        If Not BouyomiChan Is Nothing Then BouyomiChan.Dispose()
                    Catch ex2 As Exception

                    End Try
                Finally
                    ' Cleared in every case so the next ActivateBouyomi(True) builds a fresh
                    ' client.
                    BouyomiChan = Nothing
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks voice settings for the speaker and queues the line when the keyword, friend or
    ''' chat-type rules allow it.
    ''' </summary>
    Private Sub AddTalkTask(ByVal sender As Object, ByVal e As LogEventArgs)

        Dim inf As LogInfo = e.LogInfo
        Dim Message As String = inf.Contents
        Dim Parameter As TalkTaskParameter = Nothing

        If Config.Bouyomi.UseTalkTaskParameter Then
            ' A voice stored for the character wins; otherwise one is derived from the ID or the
            ' defaults are used.
            If Not Config.Bouyomi.VoiceDictionary.TryGetValue(inf.Character, Parameter) Then
                If Config.Bouyomi.AutoDetermineTalkTaskParameter Then
                    Parameter = CreateTalkTaskParameterFromID(inf.ID)
                Else
                    Parameter = New TalkTaskParameter()
                End If
            End If
        Else
            Parameter = New TalkTaskParameter()
        End If

        ' With names on, the name and a full-width space precede the text.
        If Config.Bouyomi.IsTalkWithName Then Message = inf.Name + "　" + inf.Contents

        ' The first matching rule queues the line: keyword, then friend for that chat type, then
        ' the chat type itself.
        If Config.Bouyomi.IsTalkKeyword AndAlso (inf.IsMatched(Config.Keyword.Keywords)) Then
            TalkMessage(Message, Parameter)
        ElseIf Config.Bouyomi.IsTalkFriend AndAlso inf.Character.IsContained(Config.Character.FriendCharacters) AndAlso Config.Bouyomi.IsTalkFriends(inf.ChatType) Then
            TalkMessage(Message, Parameter)
        ElseIf Config.Bouyomi.IsTalks(inf.ChatType) Then
            TalkMessage(Message, Parameter)
        End If
    End Sub

    Private Sub TalkMessage(ByVal Message As String)
        TalkMessage(Message, New TalkTaskParameter)
    End Sub

    ''' <summary>
    ''' Queues a line unless the client is paused; errors from the client are swallowed so a failed
    ''' speech call does not stop log processing.
    ''' </summary>
    Private Sub TalkMessage(ByVal Message As String, ByVal Parameter As TalkTaskParameter)
        Try
            If Not BouyomiChan.Pause Then
                ' When the queue has reached TaskCount it is emptied first: with TaskCount 5, a
                ' queue of 5 is cleared before adding, a queue of 4 is not. The optional skip
                ' message is queued ahead of the new line.
                If Config.Bouyomi.SkipTalkByTaskCount AndAlso (Config.Bouyomi.TaskCount <= BouyomiChan.TalkTaskCount) Then
                    BouyomiChan.ClearTalkTasks()
                    If Config.Bouyomi.TalkMessageWhenSkipTalk Then BouyomiChan.AddTalkTask(Config.Bouyomi.SkipMessage, New TalkTaskParameter)
                End If
                BouyomiChan.AddTalkTask(Message, Parameter)
            End If
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' The ID must have at least six characters, since the substrings reach index 5. Voice type
    ''' comes out as 1 to 8, volume as 75, 88 or 100, speed as 80, 98, 115, 132 or 150, and tone as
    ''' 80, 91, 102, 114 or 125.
    ''' </summary>
    Private Function CreateTalkTaskParameterFromID(ByVal id As String) As TalkTaskParameter
        '出力される値はすべてIDをもとに、単純な算術の繰り返しを行っている。
        '各、どのように変換されるかは不明.
        '声の種類00-07 はやさ30-200 高さ50-200 抑揚0-100 だった気がする

        Return New TalkTaskParameter With {
                    .vType = StringToRandomInt(id.Substring(0, 2) + id.Substring(id.Length - 1, 1), 8) + 1,
                    .iVolume = IntToParameter(StringToRandomInt(id.Substring(3, 2) + id.Substring(id.Length - 1, 1), 3) + 1, 75, 100, 3),
                    .iSpeed = IntToParameter(StringToRandomInt(id.Substring(4, 2) + id.Substring(id.Length - 1, 1), 5) + 1, 80, 150, 5),
                    .iTone = IntToParameter(StringToRandomInt(id.Substring(1, 2) + id.Substring(id.Length - 1, 1), 5) + 1, 80, 125, 5)
                }
    End Function

    '文字列をAscに変換して,指定された数で割った余りを変換する
    '文字からはある程度ランダムに運命は決定されるんだよ！
    Private Function StringToRandomInt(ByVal str As String, ByVal val As Integer)
        ' Sums each character's code modulo val, then takes the sum modulo val; "AB" with 8 gives
        ' 65 Mod 8 = 1 and 66 Mod 8 = 2, a sum of 3, and 3 Mod 8 = 3.
        Dim sum As Integer = 0
        Dim ary() As Char = str.ToCharArray
        For Each c As Char In ary
            sum += Asc(c) Mod val
        Next

        Return sum Mod val
    End Function

    ''' <summary>
    ''' Maps step x from 1 to level evenly onto min to max; with 75, 100 and 3 the step a is 12.5
    ''' and b is 62.5, so x 1, 2 and 3 give 75, 87.5 and 100, and the return converts 87.5 to 88 by
    ''' banker's rounding.
    ''' </summary>
    Private Function IntToParameter(ByVal x As Integer, ByVal min As Integer, ByVal max As Integer, ByVal level As Integer) As Integer
        Dim a As Double = (max - min) / (level - 1)
        Dim b As Double = min - a

        ' x outside 1 to level is clamped, so the result never leaves min to max.
        x = Math.Max(1, x)
        x = Math.Min(level, x)

        Return a * x + b
    End Function

#End Region

#Region "Growl"

    ''' <summary>
    ''' Indices into NotificationTypes for the friend and keyword notification types.
    ''' </summary>
    Private Const NOTIFICATION_TYPE_FRIEND As Integer = 7
    Private Const NOTIFICATION_TYPE_KEYWORD As Integer = 8
    ''' <summary>
    ''' Notification types registered with Growl; the first seven are indexed directly by ChatType
    ''' value in NotifyGrowl, so their order has to match those values.
    ''' </summary>
    Private NotificationTypes() As NotificationType = New NotificationType() { _
            New NotificationType("NOTYFICATION_A", "全体チャット"), _
            New NotificationType("NOTYFICATION_F", "今いる場所チャット"), _
            New NotificationType("NOTYFICATION_G", "猟団チャット"), _
            New NotificationType("NOTYFICATION_Q", "パーティーチャット"), _
            New NotificationType("NOTYFICATION_P", "個人チャット"), _
            New NotificationType("NOTYFICATION_C", "同盟チャット"), _
            New NotificationType("NOTYFICATION_H", "大討伐チャット"), _
            New NotificationType("NOTYFICATION_FRIEND", "フレンド"), _
            New NotificationType("NOTYFICATION_KEYWORD", "キーワード") _
        }


    Private Sub ToolButtonGrowl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonGrowl.Click
        Dim tmp As ToolStripButton = DirectCast(sender, ToolStripButton)
        tmp.Checked = Not tmp.Checked

        ActivateGrowl(tmp.Checked)
    End Sub

    ''' <summary>
    ''' Connects to Growl with the configured host, port and password and subscribes NotifyGrowl, or
    ''' unsubscribes and drops the connection.
    ''' </summary>
    Private Sub ActivateGrowl(ByVal b As Boolean)
        Dim host As String = Config.Notify.Growl.Host
        Dim pass As String = Config.Notify.Growl.Password
        Dim portnum As Integer = Config.Notify.Growl.Port


        If b Then
            If growlClient Is Nothing Then
                ' Created only when none exists, so repeated enabling does not register twice.
                growlClient = New GrowlConnector(pass, host, portnum)

                'コネクションフラグの設定
                growlClient.EncryptionAlgorithm = Growl.Connector.Cryptography.SymmetricAlgorithmType.AES
                growlClient.KeyHashAlgorithm = Growl.Connector.Cryptography.HashAlgorithmType.SHA256

                app = New Growl.Connector.Application(ApplicationName)

                ' Registers the application with all notification types before any notification is
                ' sent.
                growlClient.Register(app, NotificationTypes)

                AddHandler LogInserted, AddressOf NotifyGrowl
            End If
        Else
            ' Dropping the references ends notifications; the handler is removed first so no line
            ' reaches a missing client.
            If Not growlClient Is Nothing Then
                RemoveHandler LogInserted, AddressOf NotifyGrowl
                growlClient = Nothing
                app = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends at most one notification per announced line, using the keyword or friend type when
    ''' those rules match, otherwise the line's own chat type.
    ''' </summary>
    Private Sub NotifyGrowl(ByVal sender As Object, ByVal e As LogEventArgs)

        Dim inf As LogInfo = e.LogInfo
        ' Indexed by the entry's ChatType value, so the type chosen matches the chat channel.
        Dim type As NotificationType = NotificationTypes(inf.ChatType)
        ' The current tick count serves as the notification ID, with the speaker's name as title
        ' and the text as body.
        Dim notif As New Notification(app.Name, type.Name, Date.Now.Ticks.ToString(), inf.Name, inf.Contents)

        ' Own lines are not sent unless notifying for own lines is enabled.
        If Not Config.Notify.IsNotifyMe AndAlso inf.Character.IsContained(Config.Character.MyCharacters) Then Exit Sub

        If Config.Notify.IsNotifyKeyword AndAlso (inf.IsMatched(Config.Keyword.Keywords)) Then
            notif.Name = NotificationTypes(NOTIFICATION_TYPE_KEYWORD).Name
            growlClient.Notify(notif)
        ElseIf Config.Notify.IsNotifyFriend AndAlso inf.Character.IsContained(Config.Character.FriendCharacters) AndAlso Config.Notify.IsNotifyFriends(inf.ChatType) Then
            notif.Name = NotificationTypes(NOTIFICATION_TYPE_FRIEND).Name
            growlClient.Notify(notif)
        ElseIf Config.Notify.IsNotifys(inf.ChatType) Then
            growlClient.Notify(notif)
        End If

    End Sub

    ''' <summary>
    ''' Turns Growl off and reports the error when the server rejects a request.
    ''' </summary>
    Private Sub growl_ErrorResponse(ByVal res As Response, ByVal state As Object) Handles growlClient.ErrorResponse
        ' Errors that arrive after Growl was already turned off are ignored.
        If growlClient Is Nothing Then Exit Sub
        ' The shutdown touches controls, so it runs through Invoke when the response arrives on
        ' another thread.
        Dim d = Sub()
                    ActivateGrowl(False)
                    ToolButtonGrowl.Checked = False
                End Sub
        If Me.InvokeRequired Then
            Me.Invoke(d)
        Else
            d.Invoke()
        End If

        ' The response is read as an Error to show its code and description.
        MsgBox(String.Format("Growl連携に失敗しました。通知設定を見直してください" & vbNewLine & "{0}:{1}", DirectCast(res, [Error]).ErrorCode, DirectCast(res, [Error]).ErrorDescription), MsgBoxStyle.Critical, "ろぐびゅわ")
    End Sub
#End Region

#Region "Character(User) ContextMenu"

    ''' <summary>
    ''' Labels the character item with the current line's name and ID and shows either the add or
    ''' the remove entry for the own and friend lists.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim Log As LogInfo = Me.GetCurrentLineLogInfo

        If Log Is Nothing Then
            CMenuCharacter.Text = String.Format("{0}({1})", LogInfo.DefaultSystemName, LogInfo.DefaultSystemID)
            CMenuCharacter.Enabled = False
            Exit Sub
        End If

        CMenuCharacter.Text = String.Format("{0}({1})", Log.Character.Name, Log.Character.ID)
        ' The character item is disabled for SYSTEM and M lines and for message lines of type A.
        CMenuCharacter.Enabled = (Log.ChatType <> ChatType.SYSTEM AndAlso Log.ChatType <> ChatType.M AndAlso Not (Log.IsMessage AndAlso Log.ChatType = ChatType.A))

        If Log.Character.IsContained(Config.Character.MyCharacters) Then
            CMenuAddMe.Visible = False
            CMenuRemoveMe.Visible = True
        Else
            CMenuAddMe.Visible = True
            CMenuRemoveMe.Visible = False
        End If

        If Log.Character.IsContained(Config.Character.FriendCharacters) Then
            CMenuAddFriend.Visible = False
            CMenuRemoveFriend.Visible = True
        Else
            CMenuAddFriend.Visible = True
            CMenuRemoveFriend.Visible = False
        End If

    End Sub

    Private Sub CMenuAddFriend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuAddFriend.Click
        AddFriend()
    End Sub

    Private Sub CMenuRemoveFriend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuRemoveFriend.Click
        RemoveFriend()
    End Sub

    Private Sub CMenuAddMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuAddMe.Click
        AddMe()
    End Sub

    Private Sub CMenuRemoveMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuRemoveMe.Click
        RemoveMe()
    End Sub

    Private Sub CMenuAddNameFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuAddNameFilter.Click

    End Sub

    ''' <summary>
    ''' Adds the current line's character to the own-character list, saves the settings and
    ''' re-renders; a character already listed is left alone.
    ''' </summary>
    Private Sub AddMe()
        Dim Log As LogInfo = Me.GetCurrentLineLogInfo

        If Log.Character.IsContained(Config.Character.MyCharacters) Then Exit Sub

        Config.Character.MyCharacters.Add(Log.Character)
        ' Saved immediately, so the change survives even if the form is not closed normally.
        Config.SaveToFile(IO.Path.Combine(ConfigPath, ConfigName))
        RefleshRichText()
    End Sub

    Private Sub RemoveMe()
        Dim Log As LogInfo = Me.GetCurrentLineLogInfo

        If Not Log.Character.IsContained(Config.Character.MyCharacters) Then Exit Sub

        Config.Character.MyCharacters.Remove(Log.Character)
        Config.SaveToFile(IO.Path.Combine(ConfigPath, ConfigName))
        RefleshRichText()
    End Sub

    Private Sub AddFriend()
        Dim Log As LogInfo = Me.GetCurrentLineLogInfo

        If Log.Character.IsContained(Config.Character.FriendCharacters) Then Exit Sub

        Config.Character.FriendCharacters.Add(Log.Character)
        Config.SaveToFile(IO.Path.Combine(ConfigPath, ConfigName))
        RefleshRichText()
    End Sub


    Private Sub RemoveFriend()
        Dim Log As LogInfo = Me.GetCurrentLineLogInfo

        If Not Log.Character.IsContained(Config.Character.FriendCharacters) Then Exit Sub

        Config.Character.FriendCharacters.Remove(Log.Character)
        Config.SaveToFile(IO.Path.Combine(ConfigPath, ConfigName))
        RefleshRichText()
    End Sub
#End Region

End Class
