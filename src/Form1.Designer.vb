<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusLabelFileName = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusDummyLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabelAutoScroll = New System.Windows.Forms.ToolStripStatusLabel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CMenuCopyContents = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.CMenuGoogleSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.CMenuCharacter = New System.Windows.Forms.ToolStripMenuItem
        Me.CMenuAddFriend = New System.Windows.Forms.ToolStripMenuItem
        Me.CMenuRemoveFriend = New System.Windows.Forms.ToolStripMenuItem
        Me.CMenuAddNameFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.CMenuAddMe = New System.Windows.Forms.ToolStripMenuItem
        Me.CMenuRemoveMe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolButtonOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButtonCopy = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButtonFileWatch = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonSound = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonBouyomi = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonGrowl = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButtonId = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButtonFilterA = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterF = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterH = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterG = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterC = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterQ = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterP = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonFilterSystem = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonNameFilter = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolButtonOption = New System.Windows.Forms.ToolStripButton
        Me.ToolButtonOptionKeyword = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOpenLogFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenLogDir = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.MunuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuGrep = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuCopyContents = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuView = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuNpcChatFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuTopMost = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUseOpacity = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuFileWatch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOption = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.Watcher = New System.IO.FileSystemWatcher
        Me.MailWatcher = New System.IO.FileSystemWatcher
        Me.ForceUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TrayMenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.NewLogWatcher = New System.IO.FileSystemWatcher
        Me.RichTextBox1 = New RichTextBoxEX
        Me.CMenuCopyName = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCopyName = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Watcher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MailWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrayMenu.SuspendLayout()
        CType(Me.NewLogWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusProgressBar, Me.StatusLabelFileName, Me.StatusDummyLabel, Me.StatusLabelAutoScroll})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 289)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(572, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Maximum = 101
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(250, 17)
        Me.StatusProgressBar.Visible = False
        '
        'StatusLabelFileName
        '
        Me.StatusLabelFileName.Name = "StatusLabelFileName"
        Me.StatusLabelFileName.Size = New System.Drawing.Size(0, 17)
        '
        'StatusDummyLabel
        '
        Me.StatusDummyLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusDummyLabel.Name = "StatusDummyLabel"
        Me.StatusDummyLabel.Size = New System.Drawing.Size(557, 17)
        Me.StatusDummyLabel.Spring = True
        '
        'StatusLabelAutoScroll
        '
        Me.StatusLabelAutoScroll.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.StatusLabelAutoScroll.Name = "StatusLabelAutoScroll"
        Me.StatusLabelAutoScroll.Size = New System.Drawing.Size(33, 17)
        Me.StatusLabelAutoScroll.Text = "Auto"
        Me.StatusLabelAutoScroll.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuCopy, Me.ToolStripSeparator7, Me.CMenuCopyName, Me.CMenuCopyContents, Me.ToolStripSeparator11, Me.CMenuGoogleSearch, Me.ToolStripSeparator16, Me.CMenuCharacter})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 154)
        '
        'CMenuCopy
        '
        Me.CMenuCopy.Enabled = False
        Me.CMenuCopy.Image = Global.FNF.Utility.My.Resources.Resources.page_white_copy
        Me.CMenuCopy.Name = "CMenuCopy"
        Me.CMenuCopy.Size = New System.Drawing.Size(155, 22)
        Me.CMenuCopy.Text = "コピー"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(152, 6)
        '
        'CMenuCopyContents
        '
        Me.CMenuCopyContents.Enabled = False
        Me.CMenuCopyContents.Name = "CMenuCopyContents"
        Me.CMenuCopyContents.Size = New System.Drawing.Size(155, 22)
        Me.CMenuCopyContents.Text = "発言のみコピー"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(152, 6)
        '
        'CMenuGoogleSearch
        '
        Me.CMenuGoogleSearch.Enabled = False
        Me.CMenuGoogleSearch.Image = CType(resources.GetObject("CMenuGoogleSearch.Image"), System.Drawing.Image)
        Me.CMenuGoogleSearch.Name = "CMenuGoogleSearch"
        Me.CMenuGoogleSearch.Size = New System.Drawing.Size(155, 22)
        Me.CMenuGoogleSearch.Text = "Google検索"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(152, 6)
        '
        'CMenuCharacter
        '
        Me.CMenuCharacter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuAddFriend, Me.CMenuRemoveFriend, Me.CMenuAddNameFilter, Me.ToolStripSeparator15, Me.CMenuAddMe, Me.CMenuRemoveMe})
        Me.CMenuCharacter.Name = "CMenuCharacter"
        Me.CMenuCharacter.Size = New System.Drawing.Size(155, 22)
        Me.CMenuCharacter.Text = "発言者名(ID)"
        '
        'CMenuAddFriend
        '
        Me.CMenuAddFriend.Name = "CMenuAddFriend"
        Me.CMenuAddFriend.Size = New System.Drawing.Size(176, 22)
        Me.CMenuAddFriend.Text = "フレンドに追加"
        '
        'CMenuRemoveFriend
        '
        Me.CMenuRemoveFriend.Name = "CMenuRemoveFriend"
        Me.CMenuRemoveFriend.Size = New System.Drawing.Size(176, 22)
        Me.CMenuRemoveFriend.Text = "フレンドから削除"
        '
        'CMenuAddNameFilter
        '
        Me.CMenuAddNameFilter.Name = "CMenuAddNameFilter"
        Me.CMenuAddNameFilter.Size = New System.Drawing.Size(176, 22)
        Me.CMenuAddNameFilter.Text = "発言者フィルタに追加"
        Me.CMenuAddNameFilter.Visible = False
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(173, 6)
        '
        'CMenuAddMe
        '
        Me.CMenuAddMe.Name = "CMenuAddMe"
        Me.CMenuAddMe.Size = New System.Drawing.Size(176, 22)
        Me.CMenuAddMe.Text = "自分に追加"
        '
        'CMenuRemoveMe
        '
        Me.CMenuRemoveMe.Name = "CMenuRemoveMe"
        Me.CMenuRemoveMe.Size = New System.Drawing.Size(176, 22)
        Me.CMenuRemoveMe.Text = "自分から削除"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButtonOpen, Me.ToolButtonRefresh, Me.ToolStripSeparator1, Me.ToolButtonCopy, Me.ToolButtonSearch, Me.ToolStripSeparator2, Me.ToolButtonFileWatch, Me.ToolButtonSound, Me.ToolButtonBouyomi, Me.ToolButtonGrowl, Me.ToolStripSeparator3, Me.ToolButtonId, Me.ToolStripSeparator12, Me.ToolButtonFilterA, Me.ToolButtonFilterF, Me.ToolButtonFilterH, Me.ToolButtonFilterG, Me.ToolButtonFilterC, Me.ToolButtonFilterQ, Me.ToolButtonFilterP, Me.ToolButtonFilterSystem, Me.ToolButtonNameFilter, Me.ToolStripSeparator4, Me.ToolButtonOption, Me.ToolButtonOptionKeyword})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(572, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "キーワード設定"
        '
        'ToolButtonOpen
        '
        Me.ToolButtonOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonOpen.Image = Global.FNF.Utility.My.Resources.Resources.folder_page
        Me.ToolButtonOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonOpen.Name = "ToolButtonOpen"
        Me.ToolButtonOpen.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonOpen.Text = "開く"
        '
        'ToolButtonRefresh
        '
        Me.ToolButtonRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonRefresh.Image = Global.FNF.Utility.My.Resources.Resources.arrow_refresh
        Me.ToolButtonRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonRefresh.Name = "ToolButtonRefresh"
        Me.ToolButtonRefresh.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonRefresh.Text = "再読み込み"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonCopy
        '
        Me.ToolButtonCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonCopy.Enabled = False
        Me.ToolButtonCopy.Image = Global.FNF.Utility.My.Resources.Resources.page_white_copy
        Me.ToolButtonCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonCopy.Name = "ToolButtonCopy"
        Me.ToolButtonCopy.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonCopy.Text = "コピー"
        '
        'ToolButtonSearch
        '
        Me.ToolButtonSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonSearch.Enabled = False
        Me.ToolButtonSearch.Image = Global.FNF.Utility.My.Resources.Resources.page_white_magnify
        Me.ToolButtonSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonSearch.Name = "ToolButtonSearch"
        Me.ToolButtonSearch.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonSearch.Text = "検索"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonFileWatch
        '
        Me.ToolButtonFileWatch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFileWatch.Enabled = False
        Me.ToolButtonFileWatch.Image = Global.FNF.Utility.My.Resources.Resources.eye
        Me.ToolButtonFileWatch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFileWatch.Name = "ToolButtonFileWatch"
        Me.ToolButtonFileWatch.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFileWatch.Text = "ファイル監視"
        '
        'ToolButtonSound
        '
        Me.ToolButtonSound.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonSound.Enabled = False
        Me.ToolButtonSound.Image = Global.FNF.Utility.My.Resources.Resources.sound
        Me.ToolButtonSound.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonSound.Name = "ToolButtonSound"
        Me.ToolButtonSound.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonSound.Text = "着信音を再生"
        '
        'ToolButtonBouyomi
        '
        Me.ToolButtonBouyomi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonBouyomi.Enabled = False
        Me.ToolButtonBouyomi.Image = Global.FNF.Utility.My.Resources.Resources.BouyomiChan
        Me.ToolButtonBouyomi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonBouyomi.Name = "ToolButtonBouyomi"
        Me.ToolButtonBouyomi.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonBouyomi.Text = "棒読みちゃん連携"
        '
        'ToolButtonGrowl
        '
        Me.ToolButtonGrowl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonGrowl.Enabled = False
        Me.ToolButtonGrowl.Image = Global.FNF.Utility.My.Resources.Resources.growl
        Me.ToolButtonGrowl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonGrowl.Name = "ToolButtonGrowl"
        Me.ToolButtonGrowl.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonGrowl.Text = "Growl連携"
        Me.ToolButtonGrowl.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonId
        '
        Me.ToolButtonId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonId.Enabled = False
        Me.ToolButtonId.Image = CType(resources.GetObject("ToolButtonId.Image"), System.Drawing.Image)
        Me.ToolButtonId.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonId.Name = "ToolButtonId"
        Me.ToolButtonId.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonId.Text = "IDを表示"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonFilterA
        '
        Me.ToolButtonFilterA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterA.Enabled = False
        Me.ToolButtonFilterA.Image = CType(resources.GetObject("ToolButtonFilterA.Image"), System.Drawing.Image)
        Me.ToolButtonFilterA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterA.Name = "ToolButtonFilterA"
        Me.ToolButtonFilterA.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterA.Text = "ToolStripButton1"
        Me.ToolButtonFilterA.ToolTipText = "全体チャットフィルタ"
        '
        'ToolButtonFilterF
        '
        Me.ToolButtonFilterF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterF.Enabled = False
        Me.ToolButtonFilterF.Image = Global.FNF.Utility.My.Resources.Resources.comment_blue
        Me.ToolButtonFilterF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterF.Name = "ToolButtonFilterF"
        Me.ToolButtonFilterF.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterF.Text = "ToolStripButton1"
        Me.ToolButtonFilterF.ToolTipText = "今いる場所チャットフィルタ"
        '
        'ToolButtonFilterH
        '
        Me.ToolButtonFilterH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterH.Enabled = False
        Me.ToolButtonFilterH.Image = Global.FNF.Utility.My.Resources.Resources.comment_red
        Me.ToolButtonFilterH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterH.Name = "ToolButtonFilterH"
        Me.ToolButtonFilterH.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterH.Text = "大討伐チャット"
        Me.ToolButtonFilterH.ToolTipText = "大討伐チャットフィルタ"
        '
        'ToolButtonFilterG
        '
        Me.ToolButtonFilterG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterG.Enabled = False
        Me.ToolButtonFilterG.Image = Global.FNF.Utility.My.Resources.Resources.comment_green
        Me.ToolButtonFilterG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterG.Name = "ToolButtonFilterG"
        Me.ToolButtonFilterG.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterG.Text = "ToolStripButton2"
        Me.ToolButtonFilterG.ToolTipText = "猟団チャットフィルタ"
        '
        'ToolButtonFilterC
        '
        Me.ToolButtonFilterC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterC.Enabled = False
        Me.ToolButtonFilterC.Image = Global.FNF.Utility.My.Resources.Resources.comment_lightpurple
        Me.ToolButtonFilterC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterC.Name = "ToolButtonFilterC"
        Me.ToolButtonFilterC.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterC.Text = "ToolStripButton4"
        Me.ToolButtonFilterC.ToolTipText = "同盟チャットフィルタ"
        '
        'ToolButtonFilterQ
        '
        Me.ToolButtonFilterQ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterQ.Enabled = False
        Me.ToolButtonFilterQ.Image = Global.FNF.Utility.My.Resources.Resources.comment_pink
        Me.ToolButtonFilterQ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterQ.Name = "ToolButtonFilterQ"
        Me.ToolButtonFilterQ.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterQ.Text = "ToolStripButton3"
        Me.ToolButtonFilterQ.ToolTipText = "パーティチャットフィルタ"
        '
        'ToolButtonFilterP
        '
        Me.ToolButtonFilterP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterP.Enabled = False
        Me.ToolButtonFilterP.Image = Global.FNF.Utility.My.Resources.Resources.comment_orange
        Me.ToolButtonFilterP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterP.Name = "ToolButtonFilterP"
        Me.ToolButtonFilterP.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterP.Text = "ToolStripButton4"
        Me.ToolButtonFilterP.ToolTipText = "個人チャットフィルタ"
        '
        'ToolButtonFilterSystem
        '
        Me.ToolButtonFilterSystem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonFilterSystem.Enabled = False
        Me.ToolButtonFilterSystem.Image = Global.FNF.Utility.My.Resources.Resources.comment_gray
        Me.ToolButtonFilterSystem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonFilterSystem.Name = "ToolButtonFilterSystem"
        Me.ToolButtonFilterSystem.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonFilterSystem.Text = "ToolStripButton1"
        Me.ToolButtonFilterSystem.ToolTipText = "システムメッセージフィルタ"
        '
        'ToolButtonNameFilter
        '
        Me.ToolButtonNameFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonNameFilter.Enabled = False
        Me.ToolButtonNameFilter.Image = Global.FNF.Utility.My.Resources.Resources.comments_delete
        Me.ToolButtonNameFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonNameFilter.Name = "ToolButtonNameFilter"
        Me.ToolButtonNameFilter.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonNameFilter.Text = "発言者フィルタ"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonOption
        '
        Me.ToolButtonOption.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonOption.Image = Global.FNF.Utility.My.Resources.Resources.cog
        Me.ToolButtonOption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonOption.Name = "ToolButtonOption"
        Me.ToolButtonOption.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonOption.Text = "設定"
        '
        'ToolButtonOptionKeyword
        '
        Me.ToolButtonOptionKeyword.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonOptionKeyword.Image = Global.FNF.Utility.My.Resources.Resources.page_white_paint
        Me.ToolButtonOptionKeyword.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonOptionKeyword.Name = "ToolButtonOptionKeyword"
        Me.ToolButtonOptionKeyword.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonOptionKeyword.Text = "キーワード設定"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuEdit, Me.MenuView, Me.MenuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(572, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpen, Me.ToolStripSeparator9, Me.MenuOpenLogFile, Me.MenuOpenLogDir, Me.MenuExport, Me.ToolStripSeparator8, Me.MunuClose})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(66, 20)
        Me.MenuFile.Text = "ファイル(&F)"
        '
        'MenuOpen
        '
        Me.MenuOpen.Image = Global.FNF.Utility.My.Resources.Resources.folder_page
        Me.MenuOpen.Name = "MenuOpen"
        Me.MenuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuOpen.Size = New System.Drawing.Size(210, 22)
        Me.MenuOpen.Text = "開く(&O)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(207, 6)
        '
        'MenuOpenLogFile
        '
        Me.MenuOpenLogFile.Enabled = False
        Me.MenuOpenLogFile.Image = CType(resources.GetObject("MenuOpenLogFile.Image"), System.Drawing.Image)
        Me.MenuOpenLogFile.Name = "MenuOpenLogFile"
        Me.MenuOpenLogFile.Size = New System.Drawing.Size(210, 22)
        Me.MenuOpenLogFile.Text = "ログファイルをエディタで開く(&E)"
        '
        'MenuOpenLogDir
        '
        Me.MenuOpenLogDir.Image = Global.FNF.Utility.My.Resources.Resources.folder
        Me.MenuOpenLogDir.Name = "MenuOpenLogDir"
        Me.MenuOpenLogDir.Size = New System.Drawing.Size(210, 22)
        Me.MenuOpenLogDir.Text = "ログフォルダを開く(&D)"
        '
        'MenuExport
        '
        Me.MenuExport.Enabled = False
        Me.MenuExport.Image = Global.FNF.Utility.My.Resources.Resources.page_white_go
        Me.MenuExport.Name = "MenuExport"
        Me.MenuExport.Size = New System.Drawing.Size(210, 22)
        Me.MenuExport.Text = "エクスポート(&E)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(207, 6)
        '
        'MunuClose
        '
        Me.MunuClose.Image = Global.FNF.Utility.My.Resources.Resources.door_out
        Me.MunuClose.Name = "MunuClose"
        Me.MunuClose.Size = New System.Drawing.Size(210, 22)
        Me.MunuClose.Text = "閉じる(&X)"
        '
        'MenuEdit
        '
        Me.MenuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCopy, Me.MenuSearch, Me.MenuGrep, Me.ToolStripSeparator10, Me.MenuCopyName, Me.MenuCopyContents})
        Me.MenuEdit.Name = "MenuEdit"
        Me.MenuEdit.Size = New System.Drawing.Size(57, 20)
        Me.MenuEdit.Text = "編集(&E)"
        '
        'MenuCopy
        '
        Me.MenuCopy.Enabled = False
        Me.MenuCopy.Image = Global.FNF.Utility.My.Resources.Resources.page_white_copy
        Me.MenuCopy.Name = "MenuCopy"
        Me.MenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuCopy.Size = New System.Drawing.Size(155, 22)
        Me.MenuCopy.Text = "コピー(&C)"
        '
        'MenuSearch
        '
        Me.MenuSearch.Enabled = False
        Me.MenuSearch.Image = Global.FNF.Utility.My.Resources.Resources.page_white_magnify
        Me.MenuSearch.Name = "MenuSearch"
        Me.MenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuSearch.Size = New System.Drawing.Size(155, 22)
        Me.MenuSearch.Text = "検索(&F)"
        '
        'MenuGrep
        '
        Me.MenuGrep.Image = Global.FNF.Utility.My.Resources.Resources.page_white_find
        Me.MenuGrep.Name = "MenuGrep"
        Me.MenuGrep.Size = New System.Drawing.Size(155, 22)
        Me.MenuGrep.Text = "grepの実行(&G)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(152, 6)
        '
        'MenuCopyContents
        '
        Me.MenuCopyContents.Enabled = False
        Me.MenuCopyContents.Name = "MenuCopyContents"
        Me.MenuCopyContents.Size = New System.Drawing.Size(155, 22)
        Me.MenuCopyContents.Text = "発言のみコピー"
        '
        'MenuView
        '
        Me.MenuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRefresh, Me.ToolStripSeparator5, Me.MenuFilter, Me.ToolStripSeparator14, Me.MenuTopMost, Me.MenuUseOpacity, Me.ToolStripSeparator13, Me.MenuFileWatch, Me.ToolStripSeparator6, Me.MenuOption})
        Me.MenuView.Name = "MenuView"
        Me.MenuView.Size = New System.Drawing.Size(58, 20)
        Me.MenuView.Text = "表示(&V)"
        '
        'MenuRefresh
        '
        Me.MenuRefresh.Image = Global.FNF.Utility.My.Resources.Resources.arrow_refresh
        Me.MenuRefresh.Name = "MenuRefresh"
        Me.MenuRefresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.MenuRefresh.Size = New System.Drawing.Size(199, 22)
        Me.MenuRefresh.Text = "最新の情報に更新(&R)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(196, 6)
        '
        'MenuFilter
        '
        Me.MenuFilter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNpcChatFilter})
        Me.MenuFilter.Name = "MenuFilter"
        Me.MenuFilter.Size = New System.Drawing.Size(199, 22)
        Me.MenuFilter.Text = "フィルタ"
        '
        'MenuNpcChatFilter
        '
        Me.MenuNpcChatFilter.CheckOnClick = True
        Me.MenuNpcChatFilter.Name = "MenuNpcChatFilter"
        Me.MenuNpcChatFilter.Size = New System.Drawing.Size(130, 22)
        Me.MenuNpcChatFilter.Text = "NPCチャット"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(196, 6)
        '
        'MenuTopMost
        '
        Me.MenuTopMost.CheckOnClick = True
        Me.MenuTopMost.Name = "MenuTopMost"
        Me.MenuTopMost.Size = New System.Drawing.Size(199, 22)
        Me.MenuTopMost.Text = "常に最前面に表示"
        '
        'MenuUseOpacity
        '
        Me.MenuUseOpacity.CheckOnClick = True
        Me.MenuUseOpacity.Name = "MenuUseOpacity"
        Me.MenuUseOpacity.Size = New System.Drawing.Size(199, 22)
        Me.MenuUseOpacity.Text = "半透明にする"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(196, 6)
        '
        'MenuFileWatch
        '
        Me.MenuFileWatch.Enabled = False
        Me.MenuFileWatch.Image = Global.FNF.Utility.My.Resources.Resources.eye
        Me.MenuFileWatch.Name = "MenuFileWatch"
        Me.MenuFileWatch.Size = New System.Drawing.Size(199, 22)
        Me.MenuFileWatch.Text = "ファイルの監視(&W)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(196, 6)
        '
        'MenuOption
        '
        Me.MenuOption.Image = Global.FNF.Utility.My.Resources.Resources.cog
        Me.MenuOption.Name = "MenuOption"
        Me.MenuOption.Size = New System.Drawing.Size(199, 22)
        Me.MenuOption.Text = "設定(&O)"
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuVersion})
        Me.MenuHelp.Name = "MenuHelp"
        Me.MenuHelp.Size = New System.Drawing.Size(65, 20)
        Me.MenuHelp.Text = "ヘルプ(&H)"
        '
        'MenuVersion
        '
        Me.MenuVersion.Image = Global.FNF.Utility.My.Resources.Resources.information
        Me.MenuVersion.Name = "MenuVersion"
        Me.MenuVersion.Size = New System.Drawing.Size(158, 22)
        Me.MenuVersion.Text = "バージョン情報(&A)"
        '
        'Watcher
        '
        Me.Watcher.EnableRaisingEvents = True
        Me.Watcher.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.Watcher.SynchronizingObject = Me
        '
        'MailWatcher
        '
        Me.MailWatcher.EnableRaisingEvents = True
        Me.MailWatcher.NotifyFilter = System.IO.NotifyFilters.FileName
        Me.MailWatcher.SynchronizingObject = Me
        '
        'ForceUpdateTimer
        '
        Me.ForceUpdateTimer.Interval = 2000
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrayMenuExit})
        Me.TrayMenu.Name = "TrayMenu"
        Me.TrayMenu.Size = New System.Drawing.Size(120, 26)
        '
        'TrayMenuExit
        '
        Me.TrayMenuExit.Image = Global.FNF.Utility.My.Resources.Resources.door_out
        Me.TrayMenuExit.Name = "TrayMenuExit"
        Me.TrayMenuExit.Size = New System.Drawing.Size(119, 22)
        Me.TrayMenuExit.Text = "閉じる(&C)"
        '
        'NewLogWatcher
        '
        Me.NewLogWatcher.EnableRaisingEvents = True
        Me.NewLogWatcher.NotifyFilter = System.IO.NotifyFilters.FileName
        Me.NewLogWatcher.SynchronizingObject = Me
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 52)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(548, 234)
        Me.RichTextBox1.TabIndex = 4
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.WordWrap = False
        '
        'CMenuCopyName
        '
        Me.CMenuCopyName.Enabled = False
        Me.CMenuCopyName.Name = "CMenuCopyName"
        Me.CMenuCopyName.Size = New System.Drawing.Size(155, 22)
        Me.CMenuCopyName.Text = "発言者のみコピー"
        '
        'MenuCopyName
        '
        Me.MenuCopyName.Enabled = False
        Me.MenuCopyName.Name = "MenuCopyName"
        Me.MenuCopyName.Size = New System.Drawing.Size(155, 22)
        Me.MenuCopyName.Text = "発言者のみコピー"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 311)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(480, 255)
        Me.Name = "Form1"
        Me.Text = "ろぐびゅわ"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Watcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MailWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TrayMenu.ResumeLayout(False)
        CType(Me.NewLogWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents RichTextBox1 As RichTextBoxEX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolButtonOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusDummyLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButtonCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusLabelFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButtonSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Watcher As System.IO.FileSystemWatcher
    Friend WithEvents MenuFileWatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGrep As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButtonFileWatch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonSound As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonNameFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonFilterA As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterQ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterP As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MunuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuGoogleSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButtonFilterC As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusLabelAutoScroll As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MailWatcher As System.IO.FileSystemWatcher
    Friend WithEvents MenuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ForceUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents CMenuCopyContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCopyContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuOpenLogDir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TrayMenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenLogFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButtonId As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUseOpacity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewLogWatcher As System.IO.FileSystemWatcher
    Friend WithEvents ToolButtonOption As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonBouyomi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterH As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonOptionKeyword As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonGrowl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButtonFilterSystem As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNpcChatFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuCharacter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuAddFriend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuAddMe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuAddNameFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuRemoveFriend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuRemoveMe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuCopyName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCopyName As System.Windows.Forms.ToolStripMenuItem

End Class
