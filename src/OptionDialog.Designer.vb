Partial Class OptionDialog
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要なものです。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabBasic = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ButtonPartnerCharacterRemove = New System.Windows.Forms.Button()
        Me.ButtonFriendCharacterRemove = New System.Windows.Forms.Button()
        Me.ButtonPartnerCharacterEdit = New System.Windows.Forms.Button()
        Me.ButtonFriendCharacterEdit = New System.Windows.Forms.Button()
        Me.ButtonMyCharacterRemove = New System.Windows.Forms.Button()
        Me.ButtonPartnerCharacterAdd = New System.Windows.Forms.Button()
        Me.ButtonFriendCharacterAdd = New System.Windows.Forms.Button()
        Me.ButtonMyCharacterEdit = New System.Windows.Forms.Button()
        Me.ButtonMyCharacterAdd = New System.Windows.Forms.Button()
        Me.ListPartnerCharacter = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuPartnerCharacter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuPartnerCharacterEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPartnerCharacterRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPartnerCharacterAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListFriendCharacter = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuFriendCharacter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuFriendCharacterEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFriendCharacterRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFriendCharacterAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListMyCharacter = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuMyCharacter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuMyCharacterEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMyCharacterRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuMyCharacterAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabAction = New System.Windows.Forms.TabPage()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.TextHonorific = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxIgnoreFileReadError = New System.Windows.Forms.CheckBox()
        Me.CheckAutoLoadActiveLog = New System.Windows.Forms.CheckBox()
        Me.CheckAutoReloadActiveLog = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UpDownUpdateInterval = New System.Windows.Forms.NumericUpDown()
        Me.CheckForceUpdate = New System.Windows.Forms.CheckBox()
        Me.CheckAutoPlaySound = New System.Windows.Forms.CheckBox()
        Me.CheckAutoWatch = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonInstallDir = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextInstallDirPath = New System.Windows.Forms.TextBox()
        Me.CheckReadRegistry = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCanStartUpNext = New System.Windows.Forms.CheckBox()
        Me.CheckMinimizeToTray = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxIngoreHotkeyRegistError = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBoxAlt = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCtrl = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShift = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxUseHotKeyForActivate = New System.Windows.Forms.CheckBox()
        Me.TabView = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.RadioNameWithID = New System.Windows.Forms.RadioButton()
        Me.RadioIDOnly = New System.Windows.Forms.RadioButton()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.RadioTimeHHMM = New System.Windows.Forms.RadioButton()
        Me.RadioTimeNone = New System.Windows.Forms.RadioButton()
        Me.RadioTimeHHMMSS = New System.Windows.Forms.RadioButton()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RadioDateMMDD = New System.Windows.Forms.RadioButton()
        Me.RadioDateNone = New System.Windows.Forms.RadioButton()
        Me.RadioDateYYMMDD = New System.Windows.Forms.RadioButton()
        Me.RadioDateYYYYMMDD = New System.Windows.Forms.RadioButton()
        Me.CheckInsertLogTop = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CheckTopMost = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckUseOpacity = New System.Windows.Forms.CheckBox()
        Me.UpDownOpacity = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.ButtonFontReset = New System.Windows.Forms.Button()
        Me.CheckFixedPitchOnly = New System.Windows.Forms.CheckBox()
        Me.ButtonFontSelect = New System.Windows.Forms.Button()
        Me.LabelFont = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabFilter = New System.Windows.Forms.TabPage()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxDontFilterMe = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDontFilterJoinParty = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDontFilterKeyword = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDontFilterFriend = New System.Windows.Forms.CheckBox()
        Me.TabSound = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxFriendP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriendA = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxKeyword = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFriend = New System.Windows.Forms.CheckBox()
        Me.ButtonKeyword = New System.Windows.Forms.Button()
        Me.ButtonFriend = New System.Windows.Forms.Button()
        Me.CheckBoxP = New System.Windows.Forms.CheckBox()
        Me.ButtonP = New System.Windows.Forms.Button()
        Me.CheckBoxQ = New System.Windows.Forms.CheckBox()
        Me.ButtonQ = New System.Windows.Forms.Button()
        Me.CheckBoxC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxG = New System.Windows.Forms.CheckBox()
        Me.ButtonC = New System.Windows.Forms.Button()
        Me.ButtonG = New System.Windows.Forms.Button()
        Me.CheckBoxH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxF = New System.Windows.Forms.CheckBox()
        Me.ButtonH = New System.Windows.Forms.Button()
        Me.ButtonF = New System.Windows.Forms.Button()
        Me.CheckBoxMe = New System.Windows.Forms.CheckBox()
        Me.ButtonTKeyword = New System.Windows.Forms.Button()
        Me.ButtonTFriend = New System.Windows.Forms.Button()
        Me.ButtonTP = New System.Windows.Forms.Button()
        Me.ButtonTQ = New System.Windows.Forms.Button()
        Me.ButtonTC = New System.Windows.Forms.Button()
        Me.ButtonTG = New System.Windows.Forms.Button()
        Me.ButtonTH = New System.Windows.Forms.Button()
        Me.ButtonTF = New System.Windows.Forms.Button()
        Me.ButtonTA = New System.Windows.Forms.Button()
        Me.ButtonA = New System.Windows.Forms.Button()
        Me.CheckBoxA = New System.Windows.Forms.CheckBox()
        Me.TextSoundKeyword = New System.Windows.Forms.TextBox()
        Me.TextSoundFriend = New System.Windows.Forms.TextBox()
        Me.TextSoundP = New System.Windows.Forms.TextBox()
        Me.TextSoundQ = New System.Windows.Forms.TextBox()
        Me.TextSoundC = New System.Windows.Forms.TextBox()
        Me.TextSoundG = New System.Windows.Forms.TextBox()
        Me.TextSoundH = New System.Windows.Forms.TextBox()
        Me.TextSoundF = New System.Windows.Forms.TextBox()
        Me.TextSoundA = New System.Windows.Forms.TextBox()
        Me.TabFlash = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxFlashWindowP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowA = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowF = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxNoFlashWindowByMine = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindow = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxFlashWindowKeyword = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriend = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxFlashWindowFriendP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendA = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFlashWindowFriendG = New System.Windows.Forms.CheckBox()
        Me.TabKeyword = New System.Windows.Forms.TabPage()
        Me.ButtonKeywordDown = New System.Windows.Forms.Button()
        Me.ButtonKeywordUp = New System.Windows.Forms.Button()
        Me.ButtonKeywordAdd = New System.Windows.Forms.Button()
        Me.ButtonKeywordEdit = New System.Windows.Forms.Button()
        Me.ButtonKeywordRemove = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ListKeyword = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuKeyword = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuKeywordEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuKeywordRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuKeywordAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ーToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuKeywordUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuKeywordDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabColor = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelColorBoxKeywordBack = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfP = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfQ = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfC = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfG = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfH = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfF = New System.Windows.Forms.Label()
        Me.LabelColorBoxSelfA = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelColorBoxKeywordFore = New System.Windows.Forms.Label()
        Me.LabelColorBoxBack = New System.Windows.Forms.Label()
        Me.LabelColorBoxP = New System.Windows.Forms.Label()
        Me.LabelColorBoxQ = New System.Windows.Forms.Label()
        Me.LabelColorBoxC = New System.Windows.Forms.Label()
        Me.LabelColorBoxG = New System.Windows.Forms.Label()
        Me.LabelColorBoxH = New System.Windows.Forms.Label()
        Me.LabelColorBoxF = New System.Windows.Forms.Label()
        Me.LabelColorBoxSystem = New System.Windows.Forms.Label()
        Me.LabelColorBoxA = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelColorSampleSelfH = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfF = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfA = New System.Windows.Forms.Label()
        Me.LabelColorSampleKeyword = New System.Windows.Forms.Label()
        Me.LabelColorSampleP = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfP = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfQ = New System.Windows.Forms.Label()
        Me.LabelColorSampleQ = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfC = New System.Windows.Forms.Label()
        Me.LabelColorSampleC = New System.Windows.Forms.Label()
        Me.LabelColorSampleSelfG = New System.Windows.Forms.Label()
        Me.LabelColorSampleG = New System.Windows.Forms.Label()
        Me.LabelColorSampleH = New System.Windows.Forms.Label()
        Me.LabelColorSampleF = New System.Windows.Forms.Label()
        Me.LabelColorSampleSystem = New System.Windows.Forms.Label()
        Me.LabelColorSampleA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabBouyomi = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxBouyomiFriendP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendA = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriendG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiKeyword = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiFriend = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxBouyomiP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBouyomiA = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxTalkWithName = New System.Windows.Forms.CheckBox()
        Me.GroupBoxBouyomiSkip = New System.Windows.Forms.GroupBox()
        Me.TextSkipMessage = New System.Windows.Forms.TextBox()
        Me.UpDownTaskCount = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBoxTalkMessageWhenSkipTalk = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSkipTalkByTaskCount = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.ListTalkTaskParameter = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuTalkTaskParameter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuTalkTaskParameterEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTalkTaskParameterRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTalkTaskParameterAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonTalkTaskParameterAdd = New System.Windows.Forms.Button()
        Me.CheckBoxAutoDetermineTalkTaskParameter = New System.Windows.Forms.CheckBox()
        Me.ButtonTalkTaskParameterRemove = New System.Windows.Forms.Button()
        Me.ButtonTalkTaskParameterEdit = New System.Windows.Forms.Button()
        Me.CheckBoxBouyomiUseTalkTaskParameter = New System.Windows.Forms.CheckBox()
        Me.TabNotify = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxUseGrowlNotify = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxNotifyMe = New System.Windows.Forms.CheckBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxNotifyFriendP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendA = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriendG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyKeyword = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyFriend = New System.Windows.Forms.CheckBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxNotifyP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyQ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyC = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotifyA = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.UpDownGrowlPort = New System.Windows.Forms.NumericUpDown()
        Me.TextGrowlPassword = New System.Windows.Forms.TextBox()
        Me.TextGrowlHost = New System.Windows.Forms.TextBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.OpenSoundFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.CheckCopyByAscendingAlways = New System.Windows.Forms.CheckBox()
        Me.TabControl.SuspendLayout()
        Me.TabBasic.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ContextMenuPartnerCharacter.SuspendLayout()
        Me.ContextMenuFriendCharacter.SuspendLayout()
        Me.ContextMenuMyCharacter.SuspendLayout()
        Me.TabAction.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.UpDownUpdateInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.TabView.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.UpDownOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.TabFilter.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.TabSound.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabFlash.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabKeyword.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.ContextMenuKeyword.SuspendLayout()
        Me.TabColor.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabBouyomi.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBoxBouyomiSkip.SuspendLayout()
        CType(Me.UpDownTaskCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.ContextMenuTalkTaskParameter.SuspendLayout()
        Me.TabNotify.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        CType(Me.UpDownGrowlPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabBasic)
        Me.TabControl.Controls.Add(Me.TabAction)
        Me.TabControl.Controls.Add(Me.TabView)
        Me.TabControl.Controls.Add(Me.TabFilter)
        Me.TabControl.Controls.Add(Me.TabSound)
        Me.TabControl.Controls.Add(Me.TabFlash)
        Me.TabControl.Controls.Add(Me.TabKeyword)
        Me.TabControl.Controls.Add(Me.TabColor)
        Me.TabControl.Controls.Add(Me.TabBouyomi)
        Me.TabControl.Controls.Add(Me.TabNotify)
        Me.TabControl.Location = New System.Drawing.Point(12, 12)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(439, 435)
        Me.TabControl.TabIndex = 0
        '
        'TabBasic
        '
        Me.TabBasic.Controls.Add(Me.GroupBox4)
        Me.TabBasic.Location = New System.Drawing.Point(4, 22)
        Me.TabBasic.Name = "TabBasic"
        Me.TabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBasic.Size = New System.Drawing.Size(431, 409)
        Me.TabBasic.TabIndex = 0
        Me.TabBasic.Text = "基本"
        Me.TabBasic.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonPartnerCharacterRemove)
        Me.GroupBox4.Controls.Add(Me.ButtonFriendCharacterRemove)
        Me.GroupBox4.Controls.Add(Me.ButtonPartnerCharacterEdit)
        Me.GroupBox4.Controls.Add(Me.ButtonFriendCharacterEdit)
        Me.GroupBox4.Controls.Add(Me.ButtonMyCharacterRemove)
        Me.GroupBox4.Controls.Add(Me.ButtonPartnerCharacterAdd)
        Me.GroupBox4.Controls.Add(Me.ButtonFriendCharacterAdd)
        Me.GroupBox4.Controls.Add(Me.ButtonMyCharacterEdit)
        Me.GroupBox4.Controls.Add(Me.ButtonMyCharacterAdd)
        Me.GroupBox4.Controls.Add(Me.ListPartnerCharacter)
        Me.GroupBox4.Controls.Add(Me.ListFriendCharacter)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.ListMyCharacter)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(419, 334)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "名前とか"
        '
        'ButtonPartnerCharacterRemove
        '
        Me.ButtonPartnerCharacterRemove.Enabled = False
        Me.ButtonPartnerCharacterRemove.Location = New System.Drawing.Point(161, 296)
        Me.ButtonPartnerCharacterRemove.Name = "ButtonPartnerCharacterRemove"
        Me.ButtonPartnerCharacterRemove.Size = New System.Drawing.Size(42, 23)
        Me.ButtonPartnerCharacterRemove.TabIndex = 4
        Me.ButtonPartnerCharacterRemove.Text = "削除"
        Me.ButtonPartnerCharacterRemove.UseVisualStyleBackColor = True
        '
        'ButtonFriendCharacterRemove
        '
        Me.ButtonFriendCharacterRemove.Enabled = False
        Me.ButtonFriendCharacterRemove.Location = New System.Drawing.Point(362, 148)
        Me.ButtonFriendCharacterRemove.Name = "ButtonFriendCharacterRemove"
        Me.ButtonFriendCharacterRemove.Size = New System.Drawing.Size(42, 23)
        Me.ButtonFriendCharacterRemove.TabIndex = 4
        Me.ButtonFriendCharacterRemove.Text = "削除"
        Me.ButtonFriendCharacterRemove.UseVisualStyleBackColor = True
        '
        'ButtonPartnerCharacterEdit
        '
        Me.ButtonPartnerCharacterEdit.Enabled = False
        Me.ButtonPartnerCharacterEdit.Location = New System.Drawing.Point(113, 296)
        Me.ButtonPartnerCharacterEdit.Name = "ButtonPartnerCharacterEdit"
        Me.ButtonPartnerCharacterEdit.Size = New System.Drawing.Size(42, 23)
        Me.ButtonPartnerCharacterEdit.TabIndex = 4
        Me.ButtonPartnerCharacterEdit.Text = "編集"
        Me.ButtonPartnerCharacterEdit.UseVisualStyleBackColor = True
        '
        'ButtonFriendCharacterEdit
        '
        Me.ButtonFriendCharacterEdit.Enabled = False
        Me.ButtonFriendCharacterEdit.Location = New System.Drawing.Point(314, 148)
        Me.ButtonFriendCharacterEdit.Name = "ButtonFriendCharacterEdit"
        Me.ButtonFriendCharacterEdit.Size = New System.Drawing.Size(42, 23)
        Me.ButtonFriendCharacterEdit.TabIndex = 4
        Me.ButtonFriendCharacterEdit.Text = "編集"
        Me.ButtonFriendCharacterEdit.UseVisualStyleBackColor = True
        '
        'ButtonMyCharacterRemove
        '
        Me.ButtonMyCharacterRemove.Enabled = False
        Me.ButtonMyCharacterRemove.Location = New System.Drawing.Point(161, 148)
        Me.ButtonMyCharacterRemove.Name = "ButtonMyCharacterRemove"
        Me.ButtonMyCharacterRemove.Size = New System.Drawing.Size(42, 23)
        Me.ButtonMyCharacterRemove.TabIndex = 4
        Me.ButtonMyCharacterRemove.Text = "削除"
        Me.ButtonMyCharacterRemove.UseVisualStyleBackColor = True
        '
        'ButtonPartnerCharacterAdd
        '
        Me.ButtonPartnerCharacterAdd.Location = New System.Drawing.Point(65, 296)
        Me.ButtonPartnerCharacterAdd.Name = "ButtonPartnerCharacterAdd"
        Me.ButtonPartnerCharacterAdd.Size = New System.Drawing.Size(42, 23)
        Me.ButtonPartnerCharacterAdd.TabIndex = 4
        Me.ButtonPartnerCharacterAdd.Text = "追加"
        Me.ButtonPartnerCharacterAdd.UseVisualStyleBackColor = True
        '
        'ButtonFriendCharacterAdd
        '
        Me.ButtonFriendCharacterAdd.Location = New System.Drawing.Point(266, 148)
        Me.ButtonFriendCharacterAdd.Name = "ButtonFriendCharacterAdd"
        Me.ButtonFriendCharacterAdd.Size = New System.Drawing.Size(42, 23)
        Me.ButtonFriendCharacterAdd.TabIndex = 4
        Me.ButtonFriendCharacterAdd.Text = "追加"
        Me.ButtonFriendCharacterAdd.UseVisualStyleBackColor = True
        '
        'ButtonMyCharacterEdit
        '
        Me.ButtonMyCharacterEdit.Enabled = False
        Me.ButtonMyCharacterEdit.Location = New System.Drawing.Point(113, 148)
        Me.ButtonMyCharacterEdit.Name = "ButtonMyCharacterEdit"
        Me.ButtonMyCharacterEdit.Size = New System.Drawing.Size(42, 23)
        Me.ButtonMyCharacterEdit.TabIndex = 4
        Me.ButtonMyCharacterEdit.Text = "編集"
        Me.ButtonMyCharacterEdit.UseVisualStyleBackColor = True
        '
        'ButtonMyCharacterAdd
        '
        Me.ButtonMyCharacterAdd.Location = New System.Drawing.Point(65, 148)
        Me.ButtonMyCharacterAdd.Name = "ButtonMyCharacterAdd"
        Me.ButtonMyCharacterAdd.Size = New System.Drawing.Size(42, 23)
        Me.ButtonMyCharacterAdd.TabIndex = 4
        Me.ButtonMyCharacterAdd.Text = "追加"
        Me.ButtonMyCharacterAdd.UseVisualStyleBackColor = True
        '
        'ListPartnerCharacter
        '
        Me.ListPartnerCharacter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListPartnerCharacter.ContextMenuStrip = Me.ContextMenuPartnerCharacter
        Me.ListPartnerCharacter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListPartnerCharacter.FullRowSelect = True
        Me.ListPartnerCharacter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListPartnerCharacter.HideSelection = False
        Me.ListPartnerCharacter.Location = New System.Drawing.Point(8, 189)
        Me.ListPartnerCharacter.MultiSelect = False
        Me.ListPartnerCharacter.Name = "ListPartnerCharacter"
        Me.ListPartnerCharacter.Size = New System.Drawing.Size(195, 101)
        Me.ListPartnerCharacter.TabIndex = 3
        Me.ListPartnerCharacter.UseCompatibleStateImageBehavior = False
        Me.ListPartnerCharacter.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "名前"
        Me.ColumnHeader14.Width = 97
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "ID"
        Me.ColumnHeader15.Width = 74
        '
        'ContextMenuPartnerCharacter
        '
        Me.ContextMenuPartnerCharacter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPartnerCharacterEdit, Me.MenuPartnerCharacterRemove, Me.ToolStripSeparator3, Me.MenuPartnerCharacterAdd})
        Me.ContextMenuPartnerCharacter.Name = "ContextMenuKeyword"
        Me.ContextMenuPartnerCharacter.Size = New System.Drawing.Size(159, 76)
        '
        'MenuPartnerCharacterEdit
        '
        Me.MenuPartnerCharacterEdit.Enabled = False
        Me.MenuPartnerCharacterEdit.Name = "MenuPartnerCharacterEdit"
        Me.MenuPartnerCharacterEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.MenuPartnerCharacterEdit.Size = New System.Drawing.Size(158, 22)
        Me.MenuPartnerCharacterEdit.Text = "編集"
        '
        'MenuPartnerCharacterRemove
        '
        Me.MenuPartnerCharacterRemove.Enabled = False
        Me.MenuPartnerCharacterRemove.Name = "MenuPartnerCharacterRemove"
        Me.MenuPartnerCharacterRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MenuPartnerCharacterRemove.Size = New System.Drawing.Size(158, 22)
        Me.MenuPartnerCharacterRemove.Text = "削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(155, 6)
        '
        'MenuPartnerCharacterAdd
        '
        Me.MenuPartnerCharacterAdd.Name = "MenuPartnerCharacterAdd"
        Me.MenuPartnerCharacterAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuPartnerCharacterAdd.Size = New System.Drawing.Size(158, 22)
        Me.MenuPartnerCharacterAdd.Text = "追加"
        '
        'ListFriendCharacter
        '
        Me.ListFriendCharacter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7})
        Me.ListFriendCharacter.ContextMenuStrip = Me.ContextMenuFriendCharacter
        Me.ListFriendCharacter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListFriendCharacter.FullRowSelect = True
        Me.ListFriendCharacter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListFriendCharacter.HideSelection = False
        Me.ListFriendCharacter.Location = New System.Drawing.Point(209, 41)
        Me.ListFriendCharacter.MultiSelect = False
        Me.ListFriendCharacter.Name = "ListFriendCharacter"
        Me.ListFriendCharacter.Size = New System.Drawing.Size(195, 101)
        Me.ListFriendCharacter.TabIndex = 3
        Me.ListFriendCharacter.UseCompatibleStateImageBehavior = False
        Me.ListFriendCharacter.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "名前"
        Me.ColumnHeader6.Width = 97
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID"
        Me.ColumnHeader7.Width = 74
        '
        'ContextMenuFriendCharacter
        '
        Me.ContextMenuFriendCharacter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFriendCharacterEdit, Me.MenuFriendCharacterRemove, Me.ToolStripSeparator2, Me.MenuFriendCharacterAdd})
        Me.ContextMenuFriendCharacter.Name = "ContextMenuKeyword"
        Me.ContextMenuFriendCharacter.Size = New System.Drawing.Size(159, 76)
        '
        'MenuFriendCharacterEdit
        '
        Me.MenuFriendCharacterEdit.Enabled = False
        Me.MenuFriendCharacterEdit.Name = "MenuFriendCharacterEdit"
        Me.MenuFriendCharacterEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.MenuFriendCharacterEdit.Size = New System.Drawing.Size(158, 22)
        Me.MenuFriendCharacterEdit.Text = "編集"
        '
        'MenuFriendCharacterRemove
        '
        Me.MenuFriendCharacterRemove.Enabled = False
        Me.MenuFriendCharacterRemove.Name = "MenuFriendCharacterRemove"
        Me.MenuFriendCharacterRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MenuFriendCharacterRemove.Size = New System.Drawing.Size(158, 22)
        Me.MenuFriendCharacterRemove.Text = "削除"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(155, 6)
        '
        'MenuFriendCharacterAdd
        '
        Me.MenuFriendCharacterAdd.Name = "MenuFriendCharacterAdd"
        Me.MenuFriendCharacterAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuFriendCharacterAdd.Size = New System.Drawing.Size(158, 22)
        Me.MenuFriendCharacterAdd.Text = "追加"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 174)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 12)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "パートナーの名前"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "自分の名前"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(207, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "フレンドの名前"
        '
        'ListMyCharacter
        '
        Me.ListMyCharacter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader5})
        Me.ListMyCharacter.ContextMenuStrip = Me.ContextMenuMyCharacter
        Me.ListMyCharacter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListMyCharacter.FullRowSelect = True
        Me.ListMyCharacter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListMyCharacter.HideSelection = False
        Me.ListMyCharacter.Location = New System.Drawing.Point(8, 41)
        Me.ListMyCharacter.MultiSelect = False
        Me.ListMyCharacter.Name = "ListMyCharacter"
        Me.ListMyCharacter.Size = New System.Drawing.Size(195, 101)
        Me.ListMyCharacter.TabIndex = 3
        Me.ListMyCharacter.UseCompatibleStateImageBehavior = False
        Me.ListMyCharacter.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "名前"
        Me.ColumnHeader2.Width = 97
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 74
        '
        'ContextMenuMyCharacter
        '
        Me.ContextMenuMyCharacter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuMyCharacterEdit, Me.MenuMyCharacterRemove, Me.ToolStripSeparator1, Me.MenuMyCharacterAdd})
        Me.ContextMenuMyCharacter.Name = "ContextMenuKeyword"
        Me.ContextMenuMyCharacter.Size = New System.Drawing.Size(159, 76)
        '
        'MenuMyCharacterEdit
        '
        Me.MenuMyCharacterEdit.Enabled = False
        Me.MenuMyCharacterEdit.Name = "MenuMyCharacterEdit"
        Me.MenuMyCharacterEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.MenuMyCharacterEdit.Size = New System.Drawing.Size(158, 22)
        Me.MenuMyCharacterEdit.Text = "編集"
        '
        'MenuMyCharacterRemove
        '
        Me.MenuMyCharacterRemove.Enabled = False
        Me.MenuMyCharacterRemove.Name = "MenuMyCharacterRemove"
        Me.MenuMyCharacterRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MenuMyCharacterRemove.Size = New System.Drawing.Size(158, 22)
        Me.MenuMyCharacterRemove.Text = "削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(155, 6)
        '
        'MenuMyCharacterAdd
        '
        Me.MenuMyCharacterAdd.Name = "MenuMyCharacterAdd"
        Me.MenuMyCharacterAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuMyCharacterAdd.Size = New System.Drawing.Size(158, 22)
        Me.MenuMyCharacterAdd.Text = "追加"
        '
        'TabAction
        '
        Me.TabAction.Controls.Add(Me.GroupBox29)
        Me.TabAction.Controls.Add(Me.GroupBox5)
        Me.TabAction.Controls.Add(Me.GroupBox10)
        Me.TabAction.Location = New System.Drawing.Point(4, 22)
        Me.TabAction.Name = "TabAction"
        Me.TabAction.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAction.Size = New System.Drawing.Size(431, 409)
        Me.TabAction.TabIndex = 4
        Me.TabAction.Text = "動作"
        Me.TabAction.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.CheckCopyByAscendingAlways)
        Me.GroupBox29.Controls.Add(Me.TextHonorific)
        Me.GroupBox29.Controls.Add(Me.Label27)
        Me.GroupBox29.Location = New System.Drawing.Point(6, 338)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(419, 65)
        Me.GroupBox29.TabIndex = 5
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "その他"
        '
        'TextHonorific
        '
        Me.TextHonorific.Location = New System.Drawing.Point(149, 18)
        Me.TextHonorific.Name = "TextHonorific"
        Me.TextHonorific.Size = New System.Drawing.Size(81, 19)
        Me.TextHonorific.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(137, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "発言者のみコピー時の敬称:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxIgnoreFileReadError)
        Me.GroupBox5.Controls.Add(Me.CheckAutoLoadActiveLog)
        Me.GroupBox5.Controls.Add(Me.CheckAutoReloadActiveLog)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.UpDownUpdateInterval)
        Me.GroupBox5.Controls.Add(Me.CheckForceUpdate)
        Me.GroupBox5.Controls.Add(Me.CheckAutoPlaySound)
        Me.GroupBox5.Controls.Add(Me.CheckAutoWatch)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.ButtonInstallDir)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.TextInstallDirPath)
        Me.GroupBox5.Controls.Add(Me.CheckReadRegistry)
        Me.GroupBox5.Controls.Add(Me.CheckBoxCanStartUpNext)
        Me.GroupBox5.Controls.Add(Me.CheckMinimizeToTray)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(419, 256)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "動作とか"
        '
        'CheckBoxIgnoreFileReadError
        '
        Me.CheckBoxIgnoreFileReadError.AutoSize = True
        Me.CheckBoxIgnoreFileReadError.Location = New System.Drawing.Point(8, 172)
        Me.CheckBoxIgnoreFileReadError.Name = "CheckBoxIgnoreFileReadError"
        Me.CheckBoxIgnoreFileReadError.Size = New System.Drawing.Size(181, 16)
        Me.CheckBoxIgnoreFileReadError.TabIndex = 12
        Me.CheckBoxIgnoreFileReadError.Text = "読込みに失敗したログは無視する"
        Me.CheckBoxIgnoreFileReadError.UseVisualStyleBackColor = True
        '
        'CheckAutoLoadActiveLog
        '
        Me.CheckAutoLoadActiveLog.AutoSize = True
        Me.CheckAutoLoadActiveLog.Location = New System.Drawing.Point(8, 18)
        Me.CheckAutoLoadActiveLog.Name = "CheckAutoLoadActiveLog"
        Me.CheckAutoLoadActiveLog.Size = New System.Drawing.Size(148, 16)
        Me.CheckAutoLoadActiveLog.TabIndex = 11
        Me.CheckAutoLoadActiveLog.Text = "起動時に最新のログを開く"
        Me.CheckAutoLoadActiveLog.UseVisualStyleBackColor = True
        '
        'CheckAutoReloadActiveLog
        '
        Me.CheckAutoReloadActiveLog.AutoSize = True
        Me.CheckAutoReloadActiveLog.Location = New System.Drawing.Point(8, 40)
        Me.CheckAutoReloadActiveLog.Name = "CheckAutoReloadActiveLog"
        Me.CheckAutoReloadActiveLog.Size = New System.Drawing.Size(147, 16)
        Me.CheckAutoReloadActiveLog.TabIndex = 10
        Me.CheckAutoReloadActiveLog.Text = "自動的にログを開きなおす"
        Me.CheckAutoReloadActiveLog.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(237, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "間隔(ミリ秒):"
        '
        'UpDownUpdateInterval
        '
        Me.UpDownUpdateInterval.Enabled = False
        Me.UpDownUpdateInterval.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownUpdateInterval.Location = New System.Drawing.Point(308, 103)
        Me.UpDownUpdateInterval.Maximum = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.UpDownUpdateInterval.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownUpdateInterval.Name = "UpDownUpdateInterval"
        Me.UpDownUpdateInterval.Size = New System.Drawing.Size(57, 19)
        Me.UpDownUpdateInterval.TabIndex = 8
        Me.UpDownUpdateInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownUpdateInterval.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'CheckForceUpdate
        '
        Me.CheckForceUpdate.AutoSize = True
        Me.CheckForceUpdate.Location = New System.Drawing.Point(8, 106)
        Me.CheckForceUpdate.Name = "CheckForceUpdate"
        Me.CheckForceUpdate.Size = New System.Drawing.Size(203, 16)
        Me.CheckForceUpdate.TabIndex = 7
        Me.CheckForceUpdate.Text = "監視時に一定間隔で強制更新を行う"
        Me.CheckForceUpdate.UseVisualStyleBackColor = True
        '
        'CheckAutoPlaySound
        '
        Me.CheckAutoPlaySound.AutoSize = True
        Me.CheckAutoPlaySound.Location = New System.Drawing.Point(8, 62)
        Me.CheckAutoPlaySound.Name = "CheckAutoPlaySound"
        Me.CheckAutoPlaySound.Size = New System.Drawing.Size(214, 16)
        Me.CheckAutoPlaySound.TabIndex = 6
        Me.CheckAutoPlaySound.Text = "ファイル監視の開始で着信音も開始する"
        Me.CheckAutoPlaySound.UseVisualStyleBackColor = True
        '
        'CheckAutoWatch
        '
        Me.CheckAutoWatch.AutoSize = True
        Me.CheckAutoWatch.Location = New System.Drawing.Point(8, 84)
        Me.CheckAutoWatch.Name = "CheckAutoWatch"
        Me.CheckAutoWatch.Size = New System.Drawing.Size(191, 16)
        Me.CheckAutoWatch.TabIndex = 6
        Me.CheckAutoWatch.Text = "開いたときにファイル監視を開始する"
        Me.CheckAutoWatch.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(275, 213)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "*再起動後に有効になります"
        '
        'ButtonInstallDir
        '
        Me.ButtonInstallDir.Location = New System.Drawing.Point(372, 226)
        Me.ButtonInstallDir.Name = "ButtonInstallDir"
        Me.ButtonInstallDir.Size = New System.Drawing.Size(41, 23)
        Me.ButtonInstallDir.TabIndex = 4
        Me.ButtonInstallDir.Text = "参照"
        Me.ButtonInstallDir.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 213)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(248, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "MHFのインストール先（レジストリ未使用時に使用）*"
        '
        'TextInstallDirPath
        '
        Me.TextInstallDirPath.Location = New System.Drawing.Point(6, 228)
        Me.TextInstallDirPath.Name = "TextInstallDirPath"
        Me.TextInstallDirPath.ReadOnly = True
        Me.TextInstallDirPath.Size = New System.Drawing.Size(360, 19)
        Me.TextInstallDirPath.TabIndex = 2
        '
        'CheckReadRegistry
        '
        Me.CheckReadRegistry.AutoSize = True
        Me.CheckReadRegistry.Location = New System.Drawing.Point(8, 194)
        Me.CheckReadRegistry.Name = "CheckReadRegistry"
        Me.CheckReadRegistry.Size = New System.Drawing.Size(236, 16)
        Me.CheckReadRegistry.TabIndex = 1
        Me.CheckReadRegistry.Text = "MHFのインストール先をレジストリで決定する*"
        Me.CheckReadRegistry.UseVisualStyleBackColor = True
        '
        'CheckBoxCanStartUpNext
        '
        Me.CheckBoxCanStartUpNext.AutoSize = True
        Me.CheckBoxCanStartUpNext.Location = New System.Drawing.Point(8, 150)
        Me.CheckBoxCanStartUpNext.Name = "CheckBoxCanStartUpNext"
        Me.CheckBoxCanStartUpNext.Size = New System.Drawing.Size(124, 16)
        Me.CheckBoxCanStartUpNext.TabIndex = 0
        Me.CheckBoxCanStartUpNext.Text = "多重起動を許可する"
        Me.CheckBoxCanStartUpNext.UseVisualStyleBackColor = True
        '
        'CheckMinimizeToTray
        '
        Me.CheckMinimizeToTray.AutoSize = True
        Me.CheckMinimizeToTray.Location = New System.Drawing.Point(8, 128)
        Me.CheckMinimizeToTray.Name = "CheckMinimizeToTray"
        Me.CheckMinimizeToTray.Size = New System.Drawing.Size(173, 16)
        Me.CheckMinimizeToTray.TabIndex = 0
        Me.CheckMinimizeToTray.Text = "最小化でタスクトレイに格納する"
        Me.CheckMinimizeToTray.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.CheckBoxIngoreHotkeyRegistError)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Controls.Add(Me.CheckBoxAlt)
        Me.GroupBox10.Controls.Add(Me.CheckBoxCtrl)
        Me.GroupBox10.Controls.Add(Me.CheckBoxShift)
        Me.GroupBox10.Controls.Add(Me.TextBox1)
        Me.GroupBox10.Controls.Add(Me.CheckBoxUseHotKeyForActivate)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 268)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(419, 64)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ホットキー"
        '
        'CheckBoxIngoreHotkeyRegistError
        '
        Me.CheckBoxIngoreHotkeyRegistError.AutoSize = True
        Me.CheckBoxIngoreHotkeyRegistError.Location = New System.Drawing.Point(8, 40)
        Me.CheckBoxIngoreHotkeyRegistError.Name = "CheckBoxIngoreHotkeyRegistError"
        Me.CheckBoxIngoreHotkeyRegistError.Size = New System.Drawing.Size(237, 16)
        Me.CheckBoxIngoreHotkeyRegistError.TabIndex = 6
        Me.CheckBoxIngoreHotkeyRegistError.Text = "ホットキーの登録失敗時にエラーを表示しない"
        Me.CheckBoxIngoreHotkeyRegistError.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(181, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 12)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "キー:"
        '
        'CheckBoxAlt
        '
        Me.CheckBoxAlt.AutoSize = True
        Me.CheckBoxAlt.Location = New System.Drawing.Point(374, 18)
        Me.CheckBoxAlt.Name = "CheckBoxAlt"
        Me.CheckBoxAlt.Size = New System.Drawing.Size(39, 16)
        Me.CheckBoxAlt.TabIndex = 4
        Me.CheckBoxAlt.Text = "Alt"
        Me.CheckBoxAlt.UseVisualStyleBackColor = True
        '
        'CheckBoxCtrl
        '
        Me.CheckBoxCtrl.AutoSize = True
        Me.CheckBoxCtrl.Location = New System.Drawing.Point(325, 18)
        Me.CheckBoxCtrl.Name = "CheckBoxCtrl"
        Me.CheckBoxCtrl.Size = New System.Drawing.Size(43, 16)
        Me.CheckBoxCtrl.TabIndex = 3
        Me.CheckBoxCtrl.Text = "Ctrl"
        Me.CheckBoxCtrl.UseVisualStyleBackColor = True
        '
        'CheckBoxShift
        '
        Me.CheckBoxShift.AutoSize = True
        Me.CheckBoxShift.Location = New System.Drawing.Point(271, 18)
        Me.CheckBoxShift.Name = "CheckBoxShift"
        Me.CheckBoxShift.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxShift.TabIndex = 2
        Me.CheckBoxShift.Text = "Shift"
        Me.CheckBoxShift.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(214, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 19)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "Spcace"
        '
        'CheckBoxUseHotKeyForActivate
        '
        Me.CheckBoxUseHotKeyForActivate.AutoSize = True
        Me.CheckBoxUseHotKeyForActivate.Location = New System.Drawing.Point(8, 18)
        Me.CheckBoxUseHotKeyForActivate.Name = "CheckBoxUseHotKeyForActivate"
        Me.CheckBoxUseHotKeyForActivate.Size = New System.Drawing.Size(149, 16)
        Me.CheckBoxUseHotKeyForActivate.TabIndex = 0
        Me.CheckBoxUseHotKeyForActivate.Text = "ホットキーでアクティブにする"
        Me.CheckBoxUseHotKeyForActivate.UseVisualStyleBackColor = True
        '
        'TabView
        '
        Me.TabView.Controls.Add(Me.GroupBox14)
        Me.TabView.Controls.Add(Me.GroupBox13)
        Me.TabView.Controls.Add(Me.GroupBox12)
        Me.TabView.Location = New System.Drawing.Point(4, 22)
        Me.TabView.Name = "TabView"
        Me.TabView.Padding = New System.Windows.Forms.Padding(3)
        Me.TabView.Size = New System.Drawing.Size(431, 409)
        Me.TabView.TabIndex = 6
        Me.TabView.Text = "表示"
        Me.TabView.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox17)
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Controls.Add(Me.CheckInsertLogTop)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 174)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(419, 192)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "ログ"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RadioNameWithID)
        Me.GroupBox17.Controls.Add(Me.RadioIDOnly)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(356, 42)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "IDの表示"
        '
        'RadioNameWithID
        '
        Me.RadioNameWithID.AutoSize = True
        Me.RadioNameWithID.Location = New System.Drawing.Point(87, 18)
        Me.RadioNameWithID.Name = "RadioNameWithID"
        Me.RadioNameWithID.Size = New System.Drawing.Size(132, 16)
        Me.RadioNameWithID.TabIndex = 0
        Me.RadioNameWithID.TabStop = True
        Me.RadioNameWithID.Text = "名前とIDを同時に表示"
        Me.RadioNameWithID.UseVisualStyleBackColor = True
        '
        'RadioIDOnly
        '
        Me.RadioIDOnly.AutoSize = True
        Me.RadioIDOnly.Location = New System.Drawing.Point(6, 18)
        Me.RadioIDOnly.Name = "RadioIDOnly"
        Me.RadioIDOnly.Size = New System.Drawing.Size(79, 16)
        Me.RadioIDOnly.TabIndex = 0
        Me.RadioIDOnly.TabStop = True
        Me.RadioIDOnly.Text = "IDのみ表示"
        Me.RadioIDOnly.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioTimeHHMM)
        Me.GroupBox16.Controls.Add(Me.RadioTimeNone)
        Me.GroupBox16.Controls.Add(Me.RadioTimeHHMMSS)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(356, 42)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "時間の表示"
        '
        'RadioTimeHHMM
        '
        Me.RadioTimeHHMM.AutoSize = True
        Me.RadioTimeHHMM.Location = New System.Drawing.Point(87, 18)
        Me.RadioTimeHHMM.Name = "RadioTimeHHMM"
        Me.RadioTimeHHMM.Size = New System.Drawing.Size(59, 16)
        Me.RadioTimeHHMM.TabIndex = 0
        Me.RadioTimeHHMM.TabStop = True
        Me.RadioTimeHHMM.Text = "HH:MM"
        Me.RadioTimeHHMM.UseVisualStyleBackColor = True
        '
        'RadioTimeNone
        '
        Me.RadioTimeNone.AutoSize = True
        Me.RadioTimeNone.Location = New System.Drawing.Point(152, 18)
        Me.RadioTimeNone.Name = "RadioTimeNone"
        Me.RadioTimeNone.Size = New System.Drawing.Size(76, 16)
        Me.RadioTimeNone.TabIndex = 0
        Me.RadioTimeNone.TabStop = True
        Me.RadioTimeNone.Text = "表示しない"
        Me.RadioTimeNone.UseVisualStyleBackColor = True
        '
        'RadioTimeHHMMSS
        '
        Me.RadioTimeHHMMSS.AutoSize = True
        Me.RadioTimeHHMMSS.Location = New System.Drawing.Point(6, 18)
        Me.RadioTimeHHMMSS.Name = "RadioTimeHHMMSS"
        Me.RadioTimeHHMMSS.Size = New System.Drawing.Size(75, 16)
        Me.RadioTimeHHMMSS.TabIndex = 0
        Me.RadioTimeHHMMSS.TabStop = True
        Me.RadioTimeHHMMSS.Text = "HH:MM:SS"
        Me.RadioTimeHHMMSS.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RadioDateMMDD)
        Me.GroupBox15.Controls.Add(Me.RadioDateNone)
        Me.GroupBox15.Controls.Add(Me.RadioDateYYMMDD)
        Me.GroupBox15.Controls.Add(Me.RadioDateYYYYMMDD)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(356, 44)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "日付の表示"
        '
        'RadioDateMMDD
        '
        Me.RadioDateMMDD.AutoSize = True
        Me.RadioDateMMDD.Location = New System.Drawing.Point(198, 18)
        Me.RadioDateMMDD.Name = "RadioDateMMDD"
        Me.RadioDateMMDD.Size = New System.Drawing.Size(63, 16)
        Me.RadioDateMMDD.TabIndex = 0
        Me.RadioDateMMDD.TabStop = True
        Me.RadioDateMMDD.Text = "MM/DD"
        Me.RadioDateMMDD.UseVisualStyleBackColor = True
        '
        'RadioDateNone
        '
        Me.RadioDateNone.AutoSize = True
        Me.RadioDateNone.Location = New System.Drawing.Point(267, 18)
        Me.RadioDateNone.Name = "RadioDateNone"
        Me.RadioDateNone.Size = New System.Drawing.Size(76, 16)
        Me.RadioDateNone.TabIndex = 0
        Me.RadioDateNone.TabStop = True
        Me.RadioDateNone.Text = "表示しない"
        Me.RadioDateNone.UseVisualStyleBackColor = True
        '
        'RadioDateYYMMDD
        '
        Me.RadioDateYYMMDD.AutoSize = True
        Me.RadioDateYYMMDD.Location = New System.Drawing.Point(109, 18)
        Me.RadioDateYYMMDD.Name = "RadioDateYYMMDD"
        Me.RadioDateYYMMDD.Size = New System.Drawing.Size(83, 16)
        Me.RadioDateYYMMDD.TabIndex = 0
        Me.RadioDateYYMMDD.TabStop = True
        Me.RadioDateYYMMDD.Text = "YY/MM/DD"
        Me.RadioDateYYMMDD.UseVisualStyleBackColor = True
        '
        'RadioDateYYYYMMDD
        '
        Me.RadioDateYYYYMMDD.AutoSize = True
        Me.RadioDateYYYYMMDD.Location = New System.Drawing.Point(6, 18)
        Me.RadioDateYYYYMMDD.Name = "RadioDateYYYYMMDD"
        Me.RadioDateYYYYMMDD.Size = New System.Drawing.Size(97, 16)
        Me.RadioDateYYYYMMDD.TabIndex = 0
        Me.RadioDateYYYYMMDD.TabStop = True
        Me.RadioDateYYYYMMDD.Text = "YYYY/MM/DD"
        Me.RadioDateYYYYMMDD.UseVisualStyleBackColor = True
        '
        'CheckInsertLogTop
        '
        Me.CheckInsertLogTop.AutoSize = True
        Me.CheckInsertLogTop.Location = New System.Drawing.Point(6, 18)
        Me.CheckInsertLogTop.Name = "CheckInsertLogTop"
        Me.CheckInsertLogTop.Size = New System.Drawing.Size(133, 16)
        Me.CheckInsertLogTop.TabIndex = 0
        Me.CheckInsertLogTop.Text = "新しい発言を上に表示"
        Me.CheckInsertLogTop.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CheckTopMost)
        Me.GroupBox13.Controls.Add(Me.Label4)
        Me.GroupBox13.Controls.Add(Me.CheckUseOpacity)
        Me.GroupBox13.Controls.Add(Me.UpDownOpacity)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 97)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(419, 71)
        Me.GroupBox13.TabIndex = 6
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "ウィンドウ"
        '
        'CheckTopMost
        '
        Me.CheckTopMost.AutoSize = True
        Me.CheckTopMost.Location = New System.Drawing.Point(6, 19)
        Me.CheckTopMost.Name = "CheckTopMost"
        Me.CheckTopMost.Size = New System.Drawing.Size(133, 16)
        Me.CheckTopMost.TabIndex = 11
        Me.CheckTopMost.Text = "常に最前面に表示する"
        Me.CheckTopMost.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(172, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "透明度(%):"
        '
        'CheckUseOpacity
        '
        Me.CheckUseOpacity.AutoSize = True
        Me.CheckUseOpacity.Location = New System.Drawing.Point(6, 41)
        Me.CheckUseOpacity.Name = "CheckUseOpacity"
        Me.CheckUseOpacity.Size = New System.Drawing.Size(140, 16)
        Me.CheckUseOpacity.TabIndex = 1
        Me.CheckUseOpacity.Text = "ウィンドウを半透明にする"
        Me.CheckUseOpacity.UseVisualStyleBackColor = True
        '
        'UpDownOpacity
        '
        Me.UpDownOpacity.Location = New System.Drawing.Point(235, 38)
        Me.UpDownOpacity.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.UpDownOpacity.Name = "UpDownOpacity"
        Me.UpDownOpacity.Size = New System.Drawing.Size(45, 19)
        Me.UpDownOpacity.TabIndex = 0
        Me.UpDownOpacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownOpacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ButtonFontReset)
        Me.GroupBox12.Controls.Add(Me.CheckFixedPitchOnly)
        Me.GroupBox12.Controls.Add(Me.ButtonFontSelect)
        Me.GroupBox12.Controls.Add(Me.LabelFont)
        Me.GroupBox12.Controls.Add(Me.Label18)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(419, 85)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "フォント"
        '
        'ButtonFontReset
        '
        Me.ButtonFontReset.Location = New System.Drawing.Point(349, 28)
        Me.ButtonFontReset.Name = "ButtonFontReset"
        Me.ButtonFontReset.Size = New System.Drawing.Size(58, 23)
        Me.ButtonFontReset.TabIndex = 6
        Me.ButtonFontReset.Text = "初期化"
        Me.ButtonFontReset.UseVisualStyleBackColor = True
        '
        'CheckFixedPitchOnly
        '
        Me.CheckFixedPitchOnly.AutoSize = True
        Me.CheckFixedPitchOnly.Checked = True
        Me.CheckFixedPitchOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckFixedPitchOnly.Location = New System.Drawing.Point(6, 63)
        Me.CheckFixedPitchOnly.Name = "CheckFixedPitchOnly"
        Me.CheckFixedPitchOnly.Size = New System.Drawing.Size(157, 16)
        Me.CheckFixedPitchOnly.TabIndex = 2
        Me.CheckFixedPitchOnly.Text = "固定ピッチフォントのみ表示*"
        Me.CheckFixedPitchOnly.UseVisualStyleBackColor = True
        '
        'ButtonFontSelect
        '
        Me.ButtonFontSelect.Location = New System.Drawing.Point(285, 28)
        Me.ButtonFontSelect.Name = "ButtonFontSelect"
        Me.ButtonFontSelect.Size = New System.Drawing.Size(58, 23)
        Me.ButtonFontSelect.TabIndex = 1
        Me.ButtonFontSelect.Text = "参照..."
        Me.ButtonFontSelect.UseVisualStyleBackColor = True
        '
        'LabelFont
        '
        Me.LabelFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelFont.Location = New System.Drawing.Point(8, 18)
        Me.LabelFont.Name = "LabelFont"
        Me.LabelFont.Size = New System.Drawing.Size(255, 42)
        Me.LabelFont.TabIndex = 0
        Me.LabelFont.Text = "LabelFont"
        Me.LabelFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(201, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(206, 12)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "*固定ピッチでフォントサイズが3の倍数推奨"
        '
        'TabFilter
        '
        Me.TabFilter.Controls.Add(Me.GroupBox28)
        Me.TabFilter.Location = New System.Drawing.Point(4, 22)
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFilter.Size = New System.Drawing.Size(431, 409)
        Me.TabFilter.TabIndex = 9
        Me.TabFilter.Text = "フィルタ"
        Me.TabFilter.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.CheckBoxDontFilterMe)
        Me.GroupBox28.Controls.Add(Me.CheckBoxDontFilterJoinParty)
        Me.GroupBox28.Controls.Add(Me.CheckBoxDontFilterKeyword)
        Me.GroupBox28.Controls.Add(Me.CheckBoxDontFilterFriend)
        Me.GroupBox28.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(419, 110)
        Me.GroupBox28.TabIndex = 3
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "フィルタ設定"
        '
        'CheckBoxDontFilterMe
        '
        Me.CheckBoxDontFilterMe.AutoSize = True
        Me.CheckBoxDontFilterMe.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxDontFilterMe.Name = "CheckBoxDontFilterMe"
        Me.CheckBoxDontFilterMe.Size = New System.Drawing.Size(155, 16)
        Me.CheckBoxDontFilterMe.TabIndex = 1
        Me.CheckBoxDontFilterMe.Text = "自分はフィルタ対象外にする"
        Me.CheckBoxDontFilterMe.UseVisualStyleBackColor = True
        '
        'CheckBoxDontFilterJoinParty
        '
        Me.CheckBoxDontFilterJoinParty.AutoSize = True
        Me.CheckBoxDontFilterJoinParty.Location = New System.Drawing.Point(6, 84)
        Me.CheckBoxDontFilterJoinParty.Name = "CheckBoxDontFilterJoinParty"
        Me.CheckBoxDontFilterJoinParty.Size = New System.Drawing.Size(246, 16)
        Me.CheckBoxDontFilterJoinParty.TabIndex = 0
        Me.CheckBoxDontFilterJoinParty.Text = "パーティー参加メッセージはフィルタ対象外にする"
        Me.CheckBoxDontFilterJoinParty.UseVisualStyleBackColor = True
        '
        'CheckBoxDontFilterKeyword
        '
        Me.CheckBoxDontFilterKeyword.AutoSize = True
        Me.CheckBoxDontFilterKeyword.Location = New System.Drawing.Point(6, 62)
        Me.CheckBoxDontFilterKeyword.Name = "CheckBoxDontFilterKeyword"
        Me.CheckBoxDontFilterKeyword.Size = New System.Drawing.Size(179, 16)
        Me.CheckBoxDontFilterKeyword.TabIndex = 0
        Me.CheckBoxDontFilterKeyword.Text = "キーワードはフィルタ対象外にする"
        Me.CheckBoxDontFilterKeyword.UseVisualStyleBackColor = True
        '
        'CheckBoxDontFilterFriend
        '
        Me.CheckBoxDontFilterFriend.AutoSize = True
        Me.CheckBoxDontFilterFriend.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxDontFilterFriend.Name = "CheckBoxDontFilterFriend"
        Me.CheckBoxDontFilterFriend.Size = New System.Drawing.Size(166, 16)
        Me.CheckBoxDontFilterFriend.TabIndex = 0
        Me.CheckBoxDontFilterFriend.Text = "フレンドはフィルタ対象外にする"
        Me.CheckBoxDontFilterFriend.UseVisualStyleBackColor = True
        '
        'TabSound
        '
        Me.TabSound.Controls.Add(Me.GroupBox2)
        Me.TabSound.Controls.Add(Me.GroupBox1)
        Me.TabSound.Location = New System.Drawing.Point(4, 22)
        Me.TabSound.Name = "TabSound"
        Me.TabSound.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSound.Size = New System.Drawing.Size(431, 409)
        Me.TabSound.TabIndex = 1
        Me.TabSound.Text = "着信音"
        Me.TabSound.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendP)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendQ)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendH)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendC)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendG)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendF)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFriendA)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 297)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 62)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "フレンドの詳細条件"
        '
        'CheckBoxFriendP
        '
        Me.CheckBoxFriendP.AutoSize = True
        Me.CheckBoxFriendP.Location = New System.Drawing.Point(6, 41)
        Me.CheckBoxFriendP.Name = "CheckBoxFriendP"
        Me.CheckBoxFriendP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFriendP.TabIndex = 4
        Me.CheckBoxFriendP.Text = "個人"
        Me.CheckBoxFriendP.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendQ
        '
        Me.CheckBoxFriendQ.AutoSize = True
        Me.CheckBoxFriendQ.Location = New System.Drawing.Point(321, 18)
        Me.CheckBoxFriendQ.Name = "CheckBoxFriendQ"
        Me.CheckBoxFriendQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxFriendQ.TabIndex = 3
        Me.CheckBoxFriendQ.Text = "パーティー"
        Me.CheckBoxFriendQ.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendH
        '
        Me.CheckBoxFriendH.AutoSize = True
        Me.CheckBoxFriendH.Location = New System.Drawing.Point(200, 18)
        Me.CheckBoxFriendH.Name = "CheckBoxFriendH"
        Me.CheckBoxFriendH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxFriendH.TabIndex = 2
        Me.CheckBoxFriendH.Text = "大討伐"
        Me.CheckBoxFriendH.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendC
        '
        Me.CheckBoxFriendC.AutoSize = True
        Me.CheckBoxFriendC.Location = New System.Drawing.Point(267, 18)
        Me.CheckBoxFriendC.Name = "CheckBoxFriendC"
        Me.CheckBoxFriendC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFriendC.TabIndex = 2
        Me.CheckBoxFriendC.Text = "同盟"
        Me.CheckBoxFriendC.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendG
        '
        Me.CheckBoxFriendG.AutoSize = True
        Me.CheckBoxFriendG.Location = New System.Drawing.Point(146, 18)
        Me.CheckBoxFriendG.Name = "CheckBoxFriendG"
        Me.CheckBoxFriendG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFriendG.TabIndex = 2
        Me.CheckBoxFriendG.Text = "猟団"
        Me.CheckBoxFriendG.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendF
        '
        Me.CheckBoxFriendF.AutoSize = True
        Me.CheckBoxFriendF.Location = New System.Drawing.Point(61, 18)
        Me.CheckBoxFriendF.Name = "CheckBoxFriendF"
        Me.CheckBoxFriendF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxFriendF.TabIndex = 1
        Me.CheckBoxFriendF.Text = "今いる場所"
        Me.CheckBoxFriendF.UseVisualStyleBackColor = True
        '
        'CheckBoxFriendA
        '
        Me.CheckBoxFriendA.AutoSize = True
        Me.CheckBoxFriendA.Location = New System.Drawing.Point(7, 19)
        Me.CheckBoxFriendA.Name = "CheckBoxFriendA"
        Me.CheckBoxFriendA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFriendA.TabIndex = 0
        Me.CheckBoxFriendA.Text = "全体"
        Me.CheckBoxFriendA.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxKeyword)
        Me.GroupBox1.Controls.Add(Me.CheckBoxFriend)
        Me.GroupBox1.Controls.Add(Me.ButtonKeyword)
        Me.GroupBox1.Controls.Add(Me.ButtonFriend)
        Me.GroupBox1.Controls.Add(Me.CheckBoxP)
        Me.GroupBox1.Controls.Add(Me.ButtonP)
        Me.GroupBox1.Controls.Add(Me.CheckBoxQ)
        Me.GroupBox1.Controls.Add(Me.ButtonQ)
        Me.GroupBox1.Controls.Add(Me.CheckBoxC)
        Me.GroupBox1.Controls.Add(Me.CheckBoxG)
        Me.GroupBox1.Controls.Add(Me.ButtonC)
        Me.GroupBox1.Controls.Add(Me.ButtonG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxH)
        Me.GroupBox1.Controls.Add(Me.CheckBoxF)
        Me.GroupBox1.Controls.Add(Me.ButtonH)
        Me.GroupBox1.Controls.Add(Me.ButtonF)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMe)
        Me.GroupBox1.Controls.Add(Me.ButtonTKeyword)
        Me.GroupBox1.Controls.Add(Me.ButtonTFriend)
        Me.GroupBox1.Controls.Add(Me.ButtonTP)
        Me.GroupBox1.Controls.Add(Me.ButtonTQ)
        Me.GroupBox1.Controls.Add(Me.ButtonTC)
        Me.GroupBox1.Controls.Add(Me.ButtonTG)
        Me.GroupBox1.Controls.Add(Me.ButtonTH)
        Me.GroupBox1.Controls.Add(Me.ButtonTF)
        Me.GroupBox1.Controls.Add(Me.ButtonTA)
        Me.GroupBox1.Controls.Add(Me.ButtonA)
        Me.GroupBox1.Controls.Add(Me.CheckBoxA)
        Me.GroupBox1.Controls.Add(Me.TextSoundKeyword)
        Me.GroupBox1.Controls.Add(Me.TextSoundFriend)
        Me.GroupBox1.Controls.Add(Me.TextSoundP)
        Me.GroupBox1.Controls.Add(Me.TextSoundQ)
        Me.GroupBox1.Controls.Add(Me.TextSoundC)
        Me.GroupBox1.Controls.Add(Me.TextSoundG)
        Me.GroupBox1.Controls.Add(Me.TextSoundH)
        Me.GroupBox1.Controls.Add(Me.TextSoundF)
        Me.GroupBox1.Controls.Add(Me.TextSoundA)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 285)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "着信音を鳴らす条件"
        '
        'CheckBoxKeyword
        '
        Me.CheckBoxKeyword.AutoSize = True
        Me.CheckBoxKeyword.Location = New System.Drawing.Point(6, 65)
        Me.CheckBoxKeyword.Name = "CheckBoxKeyword"
        Me.CheckBoxKeyword.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxKeyword.TabIndex = 14
        Me.CheckBoxKeyword.Text = "キーワード"
        Me.CheckBoxKeyword.UseVisualStyleBackColor = True
        '
        'CheckBoxFriend
        '
        Me.CheckBoxFriend.AutoSize = True
        Me.CheckBoxFriend.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxFriend.Name = "CheckBoxFriend"
        Me.CheckBoxFriend.Size = New System.Drawing.Size(59, 16)
        Me.CheckBoxFriend.TabIndex = 14
        Me.CheckBoxFriend.Text = "フレンド"
        Me.CheckBoxFriend.UseVisualStyleBackColor = True
        '
        'ButtonKeyword
        '
        Me.ButtonKeyword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKeyword.Location = New System.Drawing.Point(371, 61)
        Me.ButtonKeyword.Name = "ButtonKeyword"
        Me.ButtonKeyword.Size = New System.Drawing.Size(41, 20)
        Me.ButtonKeyword.TabIndex = 15
        Me.ButtonKeyword.Text = "参照"
        Me.ButtonKeyword.UseVisualStyleBackColor = True
        '
        'ButtonFriend
        '
        Me.ButtonFriend.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonFriend.Location = New System.Drawing.Point(371, 36)
        Me.ButtonFriend.Name = "ButtonFriend"
        Me.ButtonFriend.Size = New System.Drawing.Size(41, 20)
        Me.ButtonFriend.TabIndex = 15
        Me.ButtonFriend.Text = "参照"
        Me.ButtonFriend.UseVisualStyleBackColor = True
        '
        'CheckBoxP
        '
        Me.CheckBoxP.AutoSize = True
        Me.CheckBoxP.Location = New System.Drawing.Point(6, 238)
        Me.CheckBoxP.Name = "CheckBoxP"
        Me.CheckBoxP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxP.TabIndex = 14
        Me.CheckBoxP.Text = "個人"
        Me.CheckBoxP.UseVisualStyleBackColor = True
        '
        'ButtonP
        '
        Me.ButtonP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonP.Location = New System.Drawing.Point(371, 234)
        Me.ButtonP.Name = "ButtonP"
        Me.ButtonP.Size = New System.Drawing.Size(41, 20)
        Me.ButtonP.TabIndex = 15
        Me.ButtonP.Text = "参照"
        Me.ButtonP.UseVisualStyleBackColor = True
        '
        'CheckBoxQ
        '
        Me.CheckBoxQ.AutoSize = True
        Me.CheckBoxQ.Location = New System.Drawing.Point(6, 213)
        Me.CheckBoxQ.Name = "CheckBoxQ"
        Me.CheckBoxQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxQ.TabIndex = 13
        Me.CheckBoxQ.Text = "パーティー"
        Me.CheckBoxQ.UseVisualStyleBackColor = True
        '
        'ButtonQ
        '
        Me.ButtonQ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonQ.Location = New System.Drawing.Point(371, 209)
        Me.ButtonQ.Name = "ButtonQ"
        Me.ButtonQ.Size = New System.Drawing.Size(41, 20)
        Me.ButtonQ.TabIndex = 15
        Me.ButtonQ.Text = "参照"
        Me.ButtonQ.UseVisualStyleBackColor = True
        '
        'CheckBoxC
        '
        Me.CheckBoxC.AutoSize = True
        Me.CheckBoxC.Location = New System.Drawing.Point(6, 187)
        Me.CheckBoxC.Name = "CheckBoxC"
        Me.CheckBoxC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxC.TabIndex = 12
        Me.CheckBoxC.Text = "同盟"
        Me.CheckBoxC.UseVisualStyleBackColor = True
        '
        'CheckBoxG
        '
        Me.CheckBoxG.AutoSize = True
        Me.CheckBoxG.Location = New System.Drawing.Point(6, 163)
        Me.CheckBoxG.Name = "CheckBoxG"
        Me.CheckBoxG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxG.TabIndex = 12
        Me.CheckBoxG.Text = "猟団"
        Me.CheckBoxG.UseVisualStyleBackColor = True
        '
        'ButtonC
        '
        Me.ButtonC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonC.Location = New System.Drawing.Point(371, 184)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(41, 20)
        Me.ButtonC.TabIndex = 15
        Me.ButtonC.Text = "参照"
        Me.ButtonC.UseVisualStyleBackColor = True
        '
        'ButtonG
        '
        Me.ButtonG.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonG.Location = New System.Drawing.Point(371, 160)
        Me.ButtonG.Name = "ButtonG"
        Me.ButtonG.Size = New System.Drawing.Size(41, 20)
        Me.ButtonG.TabIndex = 15
        Me.ButtonG.Text = "参照"
        Me.ButtonG.UseVisualStyleBackColor = True
        '
        'CheckBoxH
        '
        Me.CheckBoxH.AutoSize = True
        Me.CheckBoxH.Location = New System.Drawing.Point(6, 138)
        Me.CheckBoxH.Name = "CheckBoxH"
        Me.CheckBoxH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxH.TabIndex = 11
        Me.CheckBoxH.Text = "大討伐"
        Me.CheckBoxH.UseVisualStyleBackColor = True
        '
        'CheckBoxF
        '
        Me.CheckBoxF.AutoSize = True
        Me.CheckBoxF.Location = New System.Drawing.Point(6, 113)
        Me.CheckBoxF.Name = "CheckBoxF"
        Me.CheckBoxF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxF.TabIndex = 11
        Me.CheckBoxF.Text = "今いる場所"
        Me.CheckBoxF.UseVisualStyleBackColor = True
        '
        'ButtonH
        '
        Me.ButtonH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonH.Location = New System.Drawing.Point(371, 134)
        Me.ButtonH.Name = "ButtonH"
        Me.ButtonH.Size = New System.Drawing.Size(41, 20)
        Me.ButtonH.TabIndex = 15
        Me.ButtonH.Text = "参照"
        Me.ButtonH.UseVisualStyleBackColor = True
        '
        'ButtonF
        '
        Me.ButtonF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonF.Location = New System.Drawing.Point(371, 109)
        Me.ButtonF.Name = "ButtonF"
        Me.ButtonF.Size = New System.Drawing.Size(41, 20)
        Me.ButtonF.TabIndex = 15
        Me.ButtonF.Text = "参照"
        Me.ButtonF.UseVisualStyleBackColor = True
        '
        'CheckBoxMe
        '
        Me.CheckBoxMe.AutoSize = True
        Me.CheckBoxMe.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxMe.Name = "CheckBoxMe"
        Me.CheckBoxMe.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxMe.TabIndex = 10
        Me.CheckBoxMe.Text = "自分"
        Me.CheckBoxMe.UseVisualStyleBackColor = True
        '
        'ButtonTKeyword
        '
        Me.ButtonTKeyword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTKeyword.Location = New System.Drawing.Point(350, 61)
        Me.ButtonTKeyword.Name = "ButtonTKeyword"
        Me.ButtonTKeyword.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTKeyword.TabIndex = 15
        Me.ButtonTKeyword.Text = "♪"
        Me.ButtonTKeyword.UseVisualStyleBackColor = True
        '
        'ButtonTFriend
        '
        Me.ButtonTFriend.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTFriend.Location = New System.Drawing.Point(350, 36)
        Me.ButtonTFriend.Name = "ButtonTFriend"
        Me.ButtonTFriend.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTFriend.TabIndex = 15
        Me.ButtonTFriend.Text = "♪"
        Me.ButtonTFriend.UseVisualStyleBackColor = True
        '
        'ButtonTP
        '
        Me.ButtonTP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTP.Location = New System.Drawing.Point(350, 234)
        Me.ButtonTP.Name = "ButtonTP"
        Me.ButtonTP.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTP.TabIndex = 15
        Me.ButtonTP.Text = "♪"
        Me.ButtonTP.UseVisualStyleBackColor = True
        '
        'ButtonTQ
        '
        Me.ButtonTQ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTQ.Location = New System.Drawing.Point(350, 209)
        Me.ButtonTQ.Name = "ButtonTQ"
        Me.ButtonTQ.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTQ.TabIndex = 15
        Me.ButtonTQ.Text = "♪"
        Me.ButtonTQ.UseVisualStyleBackColor = True
        '
        'ButtonTC
        '
        Me.ButtonTC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTC.Location = New System.Drawing.Point(350, 184)
        Me.ButtonTC.Name = "ButtonTC"
        Me.ButtonTC.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTC.TabIndex = 15
        Me.ButtonTC.Text = "♪"
        Me.ButtonTC.UseVisualStyleBackColor = True
        '
        'ButtonTG
        '
        Me.ButtonTG.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTG.Location = New System.Drawing.Point(350, 159)
        Me.ButtonTG.Name = "ButtonTG"
        Me.ButtonTG.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTG.TabIndex = 15
        Me.ButtonTG.Text = "♪"
        Me.ButtonTG.UseVisualStyleBackColor = True
        '
        'ButtonTH
        '
        Me.ButtonTH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTH.Location = New System.Drawing.Point(350, 134)
        Me.ButtonTH.Name = "ButtonTH"
        Me.ButtonTH.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTH.TabIndex = 15
        Me.ButtonTH.Text = "♪"
        Me.ButtonTH.UseVisualStyleBackColor = True
        '
        'ButtonTF
        '
        Me.ButtonTF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTF.Location = New System.Drawing.Point(350, 109)
        Me.ButtonTF.Name = "ButtonTF"
        Me.ButtonTF.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTF.TabIndex = 15
        Me.ButtonTF.Text = "♪"
        Me.ButtonTF.UseVisualStyleBackColor = True
        '
        'ButtonTA
        '
        Me.ButtonTA.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonTA.Location = New System.Drawing.Point(350, 84)
        Me.ButtonTA.Name = "ButtonTA"
        Me.ButtonTA.Size = New System.Drawing.Size(17, 20)
        Me.ButtonTA.TabIndex = 15
        Me.ButtonTA.Text = "♪"
        Me.ButtonTA.UseVisualStyleBackColor = True
        '
        'ButtonA
        '
        Me.ButtonA.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonA.Location = New System.Drawing.Point(371, 84)
        Me.ButtonA.Name = "ButtonA"
        Me.ButtonA.Size = New System.Drawing.Size(41, 20)
        Me.ButtonA.TabIndex = 15
        Me.ButtonA.Text = "参照"
        Me.ButtonA.UseVisualStyleBackColor = True
        '
        'CheckBoxA
        '
        Me.CheckBoxA.AutoSize = True
        Me.CheckBoxA.Location = New System.Drawing.Point(6, 87)
        Me.CheckBoxA.Name = "CheckBoxA"
        Me.CheckBoxA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxA.TabIndex = 10
        Me.CheckBoxA.Text = "全体"
        Me.CheckBoxA.UseVisualStyleBackColor = True
        '
        'TextSoundKeyword
        '
        Me.TextSoundKeyword.Location = New System.Drawing.Point(91, 62)
        Me.TextSoundKeyword.Name = "TextSoundKeyword"
        Me.TextSoundKeyword.ReadOnly = True
        Me.TextSoundKeyword.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundKeyword.TabIndex = 9
        '
        'TextSoundFriend
        '
        Me.TextSoundFriend.Location = New System.Drawing.Point(91, 37)
        Me.TextSoundFriend.Name = "TextSoundFriend"
        Me.TextSoundFriend.ReadOnly = True
        Me.TextSoundFriend.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundFriend.TabIndex = 9
        '
        'TextSoundP
        '
        Me.TextSoundP.Location = New System.Drawing.Point(91, 235)
        Me.TextSoundP.Name = "TextSoundP"
        Me.TextSoundP.ReadOnly = True
        Me.TextSoundP.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundP.TabIndex = 9
        '
        'TextSoundQ
        '
        Me.TextSoundQ.Location = New System.Drawing.Point(91, 210)
        Me.TextSoundQ.Name = "TextSoundQ"
        Me.TextSoundQ.ReadOnly = True
        Me.TextSoundQ.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundQ.TabIndex = 8
        '
        'TextSoundC
        '
        Me.TextSoundC.Location = New System.Drawing.Point(91, 185)
        Me.TextSoundC.Name = "TextSoundC"
        Me.TextSoundC.ReadOnly = True
        Me.TextSoundC.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundC.TabIndex = 7
        '
        'TextSoundG
        '
        Me.TextSoundG.Location = New System.Drawing.Point(91, 160)
        Me.TextSoundG.Name = "TextSoundG"
        Me.TextSoundG.ReadOnly = True
        Me.TextSoundG.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundG.TabIndex = 7
        '
        'TextSoundH
        '
        Me.TextSoundH.Location = New System.Drawing.Point(91, 135)
        Me.TextSoundH.Name = "TextSoundH"
        Me.TextSoundH.ReadOnly = True
        Me.TextSoundH.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundH.TabIndex = 6
        '
        'TextSoundF
        '
        Me.TextSoundF.Location = New System.Drawing.Point(91, 110)
        Me.TextSoundF.Name = "TextSoundF"
        Me.TextSoundF.ReadOnly = True
        Me.TextSoundF.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundF.TabIndex = 6
        '
        'TextSoundA
        '
        Me.TextSoundA.Location = New System.Drawing.Point(91, 85)
        Me.TextSoundA.Name = "TextSoundA"
        Me.TextSoundA.ReadOnly = True
        Me.TextSoundA.Size = New System.Drawing.Size(253, 19)
        Me.TextSoundA.TabIndex = 5
        '
        'TabFlash
        '
        Me.TabFlash.Controls.Add(Me.GroupBox9)
        Me.TabFlash.Controls.Add(Me.GroupBox8)
        Me.TabFlash.Controls.Add(Me.GroupBox6)
        Me.TabFlash.Location = New System.Drawing.Point(4, 22)
        Me.TabFlash.Name = "TabFlash"
        Me.TabFlash.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFlash.Size = New System.Drawing.Size(431, 409)
        Me.TabFlash.TabIndex = 3
        Me.TabFlash.Text = "点滅"
        Me.TabFlash.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowP)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowA)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowH)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowG)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowC)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowQ)
        Me.GroupBox9.Controls.Add(Me.CheckBoxFlashWindowF)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 76)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(419, 64)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "条件"
        '
        'CheckBoxFlashWindowP
        '
        Me.CheckBoxFlashWindowP.AutoSize = True
        Me.CheckBoxFlashWindowP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxFlashWindowP.Name = "CheckBoxFlashWindowP"
        Me.CheckBoxFlashWindowP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowP.TabIndex = 0
        Me.CheckBoxFlashWindowP.Text = "個人"
        Me.CheckBoxFlashWindowP.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowA
        '
        Me.CheckBoxFlashWindowA.AutoSize = True
        Me.CheckBoxFlashWindowA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxFlashWindowA.Name = "CheckBoxFlashWindowA"
        Me.CheckBoxFlashWindowA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowA.TabIndex = 0
        Me.CheckBoxFlashWindowA.Text = "全体"
        Me.CheckBoxFlashWindowA.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowH
        '
        Me.CheckBoxFlashWindowH.AutoSize = True
        Me.CheckBoxFlashWindowH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxFlashWindowH.Name = "CheckBoxFlashWindowH"
        Me.CheckBoxFlashWindowH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxFlashWindowH.TabIndex = 0
        Me.CheckBoxFlashWindowH.Text = "大討伐"
        Me.CheckBoxFlashWindowH.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowG
        '
        Me.CheckBoxFlashWindowG.AutoSize = True
        Me.CheckBoxFlashWindowG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxFlashWindowG.Name = "CheckBoxFlashWindowG"
        Me.CheckBoxFlashWindowG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowG.TabIndex = 0
        Me.CheckBoxFlashWindowG.Text = "猟団"
        Me.CheckBoxFlashWindowG.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowC
        '
        Me.CheckBoxFlashWindowC.AutoSize = True
        Me.CheckBoxFlashWindowC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxFlashWindowC.Name = "CheckBoxFlashWindowC"
        Me.CheckBoxFlashWindowC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowC.TabIndex = 0
        Me.CheckBoxFlashWindowC.Text = "同盟"
        Me.CheckBoxFlashWindowC.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowQ
        '
        Me.CheckBoxFlashWindowQ.AutoSize = True
        Me.CheckBoxFlashWindowQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxFlashWindowQ.Name = "CheckBoxFlashWindowQ"
        Me.CheckBoxFlashWindowQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxFlashWindowQ.TabIndex = 0
        Me.CheckBoxFlashWindowQ.Text = "パーティー"
        Me.CheckBoxFlashWindowQ.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowF
        '
        Me.CheckBoxFlashWindowF.AutoSize = True
        Me.CheckBoxFlashWindowF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxFlashWindowF.Name = "CheckBoxFlashWindowF"
        Me.CheckBoxFlashWindowF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxFlashWindowF.TabIndex = 0
        Me.CheckBoxFlashWindowF.Text = "今いる場所"
        Me.CheckBoxFlashWindowF.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBoxNoFlashWindowByMine)
        Me.GroupBox8.Controls.Add(Me.CheckBoxFlashWindow)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(419, 64)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "基本"
        '
        'CheckBoxNoFlashWindowByMine
        '
        Me.CheckBoxNoFlashWindowByMine.AutoSize = True
        Me.CheckBoxNoFlashWindowByMine.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxNoFlashWindowByMine.Name = "CheckBoxNoFlashWindowByMine"
        Me.CheckBoxNoFlashWindowByMine.Size = New System.Drawing.Size(156, 16)
        Me.CheckBoxNoFlashWindowByMine.TabIndex = 1
        Me.CheckBoxNoFlashWindowByMine.Text = "自分の発言で点滅を止める"
        Me.CheckBoxNoFlashWindowByMine.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindow
        '
        Me.CheckBoxFlashWindow.AutoSize = True
        Me.CheckBoxFlashWindow.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxFlashWindow.Name = "CheckBoxFlashWindow"
        Me.CheckBoxFlashWindow.Size = New System.Drawing.Size(237, 16)
        Me.CheckBoxFlashWindow.TabIndex = 0
        Me.CheckBoxFlashWindow.Text = "非アクティブ時の受信でウィンドウを点滅させる"
        Me.CheckBoxFlashWindow.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBoxFlashWindowKeyword)
        Me.GroupBox6.Controls.Add(Me.CheckBoxFlashWindowFriend)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 146)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(419, 114)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "特殊条件"
        '
        'CheckBoxFlashWindowKeyword
        '
        Me.CheckBoxFlashWindowKeyword.AutoSize = True
        Me.CheckBoxFlashWindowKeyword.Location = New System.Drawing.Point(71, 18)
        Me.CheckBoxFlashWindowKeyword.Name = "CheckBoxFlashWindowKeyword"
        Me.CheckBoxFlashWindowKeyword.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxFlashWindowKeyword.TabIndex = 0
        Me.CheckBoxFlashWindowKeyword.Text = "キーワード"
        Me.CheckBoxFlashWindowKeyword.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriend
        '
        Me.CheckBoxFlashWindowFriend.AutoSize = True
        Me.CheckBoxFlashWindowFriend.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxFlashWindowFriend.Name = "CheckBoxFlashWindowFriend"
        Me.CheckBoxFlashWindowFriend.Size = New System.Drawing.Size(59, 16)
        Me.CheckBoxFlashWindowFriend.TabIndex = 0
        Me.CheckBoxFlashWindowFriend.Text = "フレンド"
        Me.CheckBoxFlashWindowFriend.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendP)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendA)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendQ)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendF)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendC)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendH)
        Me.GroupBox7.Controls.Add(Me.CheckBoxFlashWindowFriendG)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(407, 63)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "フレンドの詳細条件"
        '
        'CheckBoxFlashWindowFriendP
        '
        Me.CheckBoxFlashWindowFriendP.AutoSize = True
        Me.CheckBoxFlashWindowFriendP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxFlashWindowFriendP.Name = "CheckBoxFlashWindowFriendP"
        Me.CheckBoxFlashWindowFriendP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowFriendP.TabIndex = 0
        Me.CheckBoxFlashWindowFriendP.Text = "個人"
        Me.CheckBoxFlashWindowFriendP.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendA
        '
        Me.CheckBoxFlashWindowFriendA.AutoSize = True
        Me.CheckBoxFlashWindowFriendA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxFlashWindowFriendA.Name = "CheckBoxFlashWindowFriendA"
        Me.CheckBoxFlashWindowFriendA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowFriendA.TabIndex = 0
        Me.CheckBoxFlashWindowFriendA.Text = "全体"
        Me.CheckBoxFlashWindowFriendA.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendQ
        '
        Me.CheckBoxFlashWindowFriendQ.AutoSize = True
        Me.CheckBoxFlashWindowFriendQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxFlashWindowFriendQ.Name = "CheckBoxFlashWindowFriendQ"
        Me.CheckBoxFlashWindowFriendQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxFlashWindowFriendQ.TabIndex = 0
        Me.CheckBoxFlashWindowFriendQ.Text = "パーティー"
        Me.CheckBoxFlashWindowFriendQ.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendF
        '
        Me.CheckBoxFlashWindowFriendF.AutoSize = True
        Me.CheckBoxFlashWindowFriendF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxFlashWindowFriendF.Name = "CheckBoxFlashWindowFriendF"
        Me.CheckBoxFlashWindowFriendF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxFlashWindowFriendF.TabIndex = 0
        Me.CheckBoxFlashWindowFriendF.Text = "今いる場所"
        Me.CheckBoxFlashWindowFriendF.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendC
        '
        Me.CheckBoxFlashWindowFriendC.AutoSize = True
        Me.CheckBoxFlashWindowFriendC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxFlashWindowFriendC.Name = "CheckBoxFlashWindowFriendC"
        Me.CheckBoxFlashWindowFriendC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowFriendC.TabIndex = 0
        Me.CheckBoxFlashWindowFriendC.Text = "同盟"
        Me.CheckBoxFlashWindowFriendC.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendH
        '
        Me.CheckBoxFlashWindowFriendH.AutoSize = True
        Me.CheckBoxFlashWindowFriendH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxFlashWindowFriendH.Name = "CheckBoxFlashWindowFriendH"
        Me.CheckBoxFlashWindowFriendH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxFlashWindowFriendH.TabIndex = 0
        Me.CheckBoxFlashWindowFriendH.Text = "大討伐"
        Me.CheckBoxFlashWindowFriendH.UseVisualStyleBackColor = True
        '
        'CheckBoxFlashWindowFriendG
        '
        Me.CheckBoxFlashWindowFriendG.AutoSize = True
        Me.CheckBoxFlashWindowFriendG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxFlashWindowFriendG.Name = "CheckBoxFlashWindowFriendG"
        Me.CheckBoxFlashWindowFriendG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxFlashWindowFriendG.TabIndex = 0
        Me.CheckBoxFlashWindowFriendG.Text = "猟団"
        Me.CheckBoxFlashWindowFriendG.UseVisualStyleBackColor = True
        '
        'TabKeyword
        '
        Me.TabKeyword.Controls.Add(Me.ButtonKeywordDown)
        Me.TabKeyword.Controls.Add(Me.ButtonKeywordUp)
        Me.TabKeyword.Controls.Add(Me.ButtonKeywordAdd)
        Me.TabKeyword.Controls.Add(Me.ButtonKeywordEdit)
        Me.TabKeyword.Controls.Add(Me.ButtonKeywordRemove)
        Me.TabKeyword.Controls.Add(Me.GroupBox11)
        Me.TabKeyword.Location = New System.Drawing.Point(4, 22)
        Me.TabKeyword.Name = "TabKeyword"
        Me.TabKeyword.Padding = New System.Windows.Forms.Padding(3)
        Me.TabKeyword.Size = New System.Drawing.Size(431, 409)
        Me.TabKeyword.TabIndex = 5
        Me.TabKeyword.Text = "キーワード"
        Me.TabKeyword.UseVisualStyleBackColor = True
        '
        'ButtonKeywordDown
        '
        Me.ButtonKeywordDown.Enabled = False
        Me.ButtonKeywordDown.Location = New System.Drawing.Point(369, 289)
        Me.ButtonKeywordDown.Name = "ButtonKeywordDown"
        Me.ButtonKeywordDown.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKeywordDown.TabIndex = 5
        Me.ButtonKeywordDown.Text = "下へ"
        Me.ButtonKeywordDown.UseVisualStyleBackColor = True
        '
        'ButtonKeywordUp
        '
        Me.ButtonKeywordUp.Enabled = False
        Me.ButtonKeywordUp.Location = New System.Drawing.Point(307, 289)
        Me.ButtonKeywordUp.Name = "ButtonKeywordUp"
        Me.ButtonKeywordUp.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKeywordUp.TabIndex = 5
        Me.ButtonKeywordUp.Text = "上へ"
        Me.ButtonKeywordUp.UseVisualStyleBackColor = True
        '
        'ButtonKeywordAdd
        '
        Me.ButtonKeywordAdd.Location = New System.Drawing.Point(123, 289)
        Me.ButtonKeywordAdd.Name = "ButtonKeywordAdd"
        Me.ButtonKeywordAdd.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKeywordAdd.TabIndex = 4
        Me.ButtonKeywordAdd.Text = "追加"
        Me.ButtonKeywordAdd.UseVisualStyleBackColor = True
        '
        'ButtonKeywordEdit
        '
        Me.ButtonKeywordEdit.Enabled = False
        Me.ButtonKeywordEdit.Location = New System.Drawing.Point(185, 289)
        Me.ButtonKeywordEdit.Name = "ButtonKeywordEdit"
        Me.ButtonKeywordEdit.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKeywordEdit.TabIndex = 3
        Me.ButtonKeywordEdit.Text = "編集"
        Me.ButtonKeywordEdit.UseVisualStyleBackColor = True
        '
        'ButtonKeywordRemove
        '
        Me.ButtonKeywordRemove.Enabled = False
        Me.ButtonKeywordRemove.Location = New System.Drawing.Point(245, 289)
        Me.ButtonKeywordRemove.Name = "ButtonKeywordRemove"
        Me.ButtonKeywordRemove.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKeywordRemove.TabIndex = 2
        Me.ButtonKeywordRemove.Text = "削除"
        Me.ButtonKeywordRemove.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ListKeyword)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(419, 277)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "キーワード一覧"
        '
        'ListKeyword
        '
        Me.ListKeyword.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListKeyword.CheckBoxes = True
        Me.ListKeyword.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListKeyword.ContextMenuStrip = Me.ContextMenuKeyword
        Me.ListKeyword.FullRowSelect = True
        Me.ListKeyword.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListKeyword.HideSelection = False
        Me.ListKeyword.LabelWrap = False
        Me.ListKeyword.Location = New System.Drawing.Point(6, 18)
        Me.ListKeyword.MultiSelect = False
        Me.ListKeyword.Name = "ListKeyword"
        Me.ListKeyword.Size = New System.Drawing.Size(407, 253)
        Me.ListKeyword.TabIndex = 0
        Me.ListKeyword.UseCompatibleStateImageBehavior = False
        Me.ListKeyword.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "通常ワード"
        Me.ColumnHeader1.Width = 197
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "必須ワード"
        Me.ColumnHeader3.Width = 93
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "NGワード"
        Me.ColumnHeader4.Width = 95
        '
        'ContextMenuKeyword
        '
        Me.ContextMenuKeyword.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuKeywordEdit, Me.MenuKeywordRemove, Me.ToolStripMenuItem1, Me.MenuKeywordAdd, Me.ーToolStripMenuItem, Me.MenuKeywordUp, Me.MenuKeywordDown})
        Me.ContextMenuKeyword.Name = "ContextMenuKeyword"
        Me.ContextMenuKeyword.Size = New System.Drawing.Size(161, 126)
        '
        'MenuKeywordEdit
        '
        Me.MenuKeywordEdit.Enabled = False
        Me.MenuKeywordEdit.Name = "MenuKeywordEdit"
        Me.MenuKeywordEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.MenuKeywordEdit.Size = New System.Drawing.Size(160, 22)
        Me.MenuKeywordEdit.Text = "編集"
        '
        'MenuKeywordRemove
        '
        Me.MenuKeywordRemove.Enabled = False
        Me.MenuKeywordRemove.Name = "MenuKeywordRemove"
        Me.MenuKeywordRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MenuKeywordRemove.Size = New System.Drawing.Size(160, 22)
        Me.MenuKeywordRemove.Text = "削除"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'MenuKeywordAdd
        '
        Me.MenuKeywordAdd.Name = "MenuKeywordAdd"
        Me.MenuKeywordAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuKeywordAdd.Size = New System.Drawing.Size(160, 22)
        Me.MenuKeywordAdd.Text = "追加"
        '
        'ーToolStripMenuItem
        '
        Me.ーToolStripMenuItem.Name = "ーToolStripMenuItem"
        Me.ーToolStripMenuItem.Size = New System.Drawing.Size(157, 6)
        '
        'MenuKeywordUp
        '
        Me.MenuKeywordUp.Enabled = False
        Me.MenuKeywordUp.Name = "MenuKeywordUp"
        Me.MenuKeywordUp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.MenuKeywordUp.Size = New System.Drawing.Size(160, 22)
        Me.MenuKeywordUp.Text = "上へ"
        '
        'MenuKeywordDown
        '
        Me.MenuKeywordDown.Enabled = False
        Me.MenuKeywordDown.Name = "MenuKeywordDown"
        Me.MenuKeywordDown.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.MenuKeywordDown.Size = New System.Drawing.Size(160, 22)
        Me.MenuKeywordDown.Text = "下へ"
        '
        'TabColor
        '
        Me.TabColor.Controls.Add(Me.GroupBox3)
        Me.TabColor.Location = New System.Drawing.Point(4, 22)
        Me.TabColor.Name = "TabColor"
        Me.TabColor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabColor.Size = New System.Drawing.Size(431, 409)
        Me.TabColor.TabIndex = 2
        Me.TabColor.Text = "色"
        Me.TabColor.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxKeywordBack)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfP)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfQ)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfC)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfG)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfH)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfF)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSelfA)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxKeywordFore)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxBack)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxP)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxQ)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxC)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxG)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxH)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxF)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxSystem)
        Me.GroupBox3.Controls.Add(Me.LabelColorBoxA)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(419, 342)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "チャット色の設定"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(89, 264)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 11)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "文字/背景"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(89, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 11)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "通常/自分"
        '
        'LabelColorBoxKeywordBack
        '
        Me.LabelColorBoxKeywordBack.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelColorBoxKeywordBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxKeywordBack.Location = New System.Drawing.Point(118, 280)
        Me.LabelColorBoxKeywordBack.Name = "LabelColorBoxKeywordBack"
        Me.LabelColorBoxKeywordBack.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxKeywordBack.TabIndex = 10
        '
        'LabelColorBoxSelfP
        '
        Me.LabelColorBoxSelfP.BackColor = System.Drawing.Color.DarkSalmon
        Me.LabelColorBoxSelfP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfP.Location = New System.Drawing.Point(118, 239)
        Me.LabelColorBoxSelfP.Name = "LabelColorBoxSelfP"
        Me.LabelColorBoxSelfP.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfP.TabIndex = 10
        '
        'LabelColorBoxSelfQ
        '
        Me.LabelColorBoxSelfQ.BackColor = System.Drawing.Color.HotPink
        Me.LabelColorBoxSelfQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfQ.Location = New System.Drawing.Point(118, 214)
        Me.LabelColorBoxSelfQ.Name = "LabelColorBoxSelfQ"
        Me.LabelColorBoxSelfQ.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfQ.TabIndex = 11
        '
        'LabelColorBoxSelfC
        '
        Me.LabelColorBoxSelfC.BackColor = System.Drawing.Color.DarkKhaki
        Me.LabelColorBoxSelfC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfC.Location = New System.Drawing.Point(118, 189)
        Me.LabelColorBoxSelfC.Name = "LabelColorBoxSelfC"
        Me.LabelColorBoxSelfC.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfC.TabIndex = 12
        '
        'LabelColorBoxSelfG
        '
        Me.LabelColorBoxSelfG.BackColor = System.Drawing.Color.LimeGreen
        Me.LabelColorBoxSelfG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfG.Location = New System.Drawing.Point(118, 164)
        Me.LabelColorBoxSelfG.Name = "LabelColorBoxSelfG"
        Me.LabelColorBoxSelfG.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfG.TabIndex = 7
        '
        'LabelColorBoxSelfH
        '
        Me.LabelColorBoxSelfH.BackColor = System.Drawing.Color.Crimson
        Me.LabelColorBoxSelfH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfH.Location = New System.Drawing.Point(118, 138)
        Me.LabelColorBoxSelfH.Name = "LabelColorBoxSelfH"
        Me.LabelColorBoxSelfH.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfH.TabIndex = 8
        '
        'LabelColorBoxSelfF
        '
        Me.LabelColorBoxSelfF.BackColor = System.Drawing.Color.Turquoise
        Me.LabelColorBoxSelfF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfF.Location = New System.Drawing.Point(118, 113)
        Me.LabelColorBoxSelfF.Name = "LabelColorBoxSelfF"
        Me.LabelColorBoxSelfF.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfF.TabIndex = 8
        '
        'LabelColorBoxSelfA
        '
        Me.LabelColorBoxSelfA.BackColor = System.Drawing.Color.Goldenrod
        Me.LabelColorBoxSelfA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSelfA.Location = New System.Drawing.Point(118, 88)
        Me.LabelColorBoxSelfA.Name = "LabelColorBoxSelfA"
        Me.LabelColorBoxSelfA.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSelfA.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(160, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 12)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "プレビュー"
        '
        'LabelColorBoxKeywordFore
        '
        Me.LabelColorBoxKeywordFore.BackColor = System.Drawing.Color.Black
        Me.LabelColorBoxKeywordFore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxKeywordFore.Location = New System.Drawing.Point(93, 280)
        Me.LabelColorBoxKeywordFore.Name = "LabelColorBoxKeywordFore"
        Me.LabelColorBoxKeywordFore.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxKeywordFore.TabIndex = 5
        '
        'LabelColorBoxBack
        '
        Me.LabelColorBoxBack.BackColor = System.Drawing.SystemColors.Window
        Me.LabelColorBoxBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxBack.Location = New System.Drawing.Point(93, 38)
        Me.LabelColorBoxBack.Name = "LabelColorBoxBack"
        Me.LabelColorBoxBack.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxBack.TabIndex = 5
        '
        'LabelColorBoxP
        '
        Me.LabelColorBoxP.BackColor = System.Drawing.Color.DarkSalmon
        Me.LabelColorBoxP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxP.Location = New System.Drawing.Point(93, 239)
        Me.LabelColorBoxP.Name = "LabelColorBoxP"
        Me.LabelColorBoxP.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxP.TabIndex = 5
        '
        'LabelColorBoxQ
        '
        Me.LabelColorBoxQ.BackColor = System.Drawing.Color.HotPink
        Me.LabelColorBoxQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxQ.Location = New System.Drawing.Point(93, 214)
        Me.LabelColorBoxQ.Name = "LabelColorBoxQ"
        Me.LabelColorBoxQ.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxQ.TabIndex = 5
        '
        'LabelColorBoxC
        '
        Me.LabelColorBoxC.BackColor = System.Drawing.Color.DarkKhaki
        Me.LabelColorBoxC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxC.Location = New System.Drawing.Point(93, 189)
        Me.LabelColorBoxC.Name = "LabelColorBoxC"
        Me.LabelColorBoxC.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxC.TabIndex = 5
        '
        'LabelColorBoxG
        '
        Me.LabelColorBoxG.BackColor = System.Drawing.Color.LimeGreen
        Me.LabelColorBoxG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxG.Location = New System.Drawing.Point(93, 164)
        Me.LabelColorBoxG.Name = "LabelColorBoxG"
        Me.LabelColorBoxG.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxG.TabIndex = 5
        '
        'LabelColorBoxH
        '
        Me.LabelColorBoxH.BackColor = System.Drawing.Color.Crimson
        Me.LabelColorBoxH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxH.Location = New System.Drawing.Point(93, 138)
        Me.LabelColorBoxH.Name = "LabelColorBoxH"
        Me.LabelColorBoxH.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxH.TabIndex = 5
        '
        'LabelColorBoxF
        '
        Me.LabelColorBoxF.BackColor = System.Drawing.Color.Turquoise
        Me.LabelColorBoxF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxF.Location = New System.Drawing.Point(93, 113)
        Me.LabelColorBoxF.Name = "LabelColorBoxF"
        Me.LabelColorBoxF.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxF.TabIndex = 5
        '
        'LabelColorBoxSystem
        '
        Me.LabelColorBoxSystem.BackColor = System.Drawing.Color.Gray
        Me.LabelColorBoxSystem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxSystem.Location = New System.Drawing.Point(93, 63)
        Me.LabelColorBoxSystem.Name = "LabelColorBoxSystem"
        Me.LabelColorBoxSystem.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxSystem.TabIndex = 5
        '
        'LabelColorBoxA
        '
        Me.LabelColorBoxA.BackColor = System.Drawing.Color.Goldenrod
        Me.LabelColorBoxA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelColorBoxA.Location = New System.Drawing.Point(93, 88)
        Me.LabelColorBoxA.Name = "LabelColorBoxA"
        Me.LabelColorBoxA.Size = New System.Drawing.Size(19, 19)
        Me.LabelColorBoxA.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "システム"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "全体"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 139)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "大討伐"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfH)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfF)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfA)
        Me.Panel1.Controls.Add(Me.LabelColorSampleKeyword)
        Me.Panel1.Controls.Add(Me.LabelColorSampleP)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfP)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfQ)
        Me.Panel1.Controls.Add(Me.LabelColorSampleQ)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfC)
        Me.Panel1.Controls.Add(Me.LabelColorSampleC)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSelfG)
        Me.Panel1.Controls.Add(Me.LabelColorSampleG)
        Me.Panel1.Controls.Add(Me.LabelColorSampleH)
        Me.Panel1.Controls.Add(Me.LabelColorSampleF)
        Me.Panel1.Controls.Add(Me.LabelColorSampleSystem)
        Me.Panel1.Controls.Add(Me.LabelColorSampleA)
        Me.Panel1.Location = New System.Drawing.Point(162, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 262)
        Me.Panel1.TabIndex = 3
        '
        'LabelColorSampleSelfH
        '
        Me.LabelColorSampleSelfH.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfH.AutoSize = True
        Me.LabelColorSampleSelfH.ForeColor = System.Drawing.Color.Crimson
        Me.LabelColorSampleSelfH.Location = New System.Drawing.Point(149, 90)
        Me.LabelColorSampleSelfH.Name = "LabelColorSampleSelfH"
        Me.LabelColorSampleSelfH.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfH.TabIndex = 4
        Me.LabelColorSampleSelfH.Text = "自分のサンプル"
        '
        'LabelColorSampleSelfF
        '
        Me.LabelColorSampleSelfF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfF.AutoSize = True
        Me.LabelColorSampleSelfF.ForeColor = System.Drawing.Color.Turquoise
        Me.LabelColorSampleSelfF.Location = New System.Drawing.Point(149, 65)
        Me.LabelColorSampleSelfF.Name = "LabelColorSampleSelfF"
        Me.LabelColorSampleSelfF.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfF.TabIndex = 4
        Me.LabelColorSampleSelfF.Text = "自分のサンプル"
        '
        'LabelColorSampleSelfA
        '
        Me.LabelColorSampleSelfA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfA.AutoSize = True
        Me.LabelColorSampleSelfA.ForeColor = System.Drawing.Color.Goldenrod
        Me.LabelColorSampleSelfA.Location = New System.Drawing.Point(149, 40)
        Me.LabelColorSampleSelfA.Name = "LabelColorSampleSelfA"
        Me.LabelColorSampleSelfA.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfA.TabIndex = 3
        Me.LabelColorSampleSelfA.Text = "自分のサンプル"
        '
        'LabelColorSampleKeyword
        '
        Me.LabelColorSampleKeyword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleKeyword.AutoSize = True
        Me.LabelColorSampleKeyword.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelColorSampleKeyword.ForeColor = System.Drawing.Color.Black
        Me.LabelColorSampleKeyword.Location = New System.Drawing.Point(3, 232)
        Me.LabelColorSampleKeyword.Name = "LabelColorSampleKeyword"
        Me.LabelColorSampleKeyword.Size = New System.Drawing.Size(101, 12)
        Me.LabelColorSampleKeyword.TabIndex = 2
        Me.LabelColorSampleKeyword.Text = "キーワードのサンプル"
        '
        'LabelColorSampleP
        '
        Me.LabelColorSampleP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleP.AutoSize = True
        Me.LabelColorSampleP.ForeColor = System.Drawing.Color.DarkSalmon
        Me.LabelColorSampleP.Location = New System.Drawing.Point(3, 191)
        Me.LabelColorSampleP.Name = "LabelColorSampleP"
        Me.LabelColorSampleP.Size = New System.Drawing.Size(109, 12)
        Me.LabelColorSampleP.TabIndex = 2
        Me.LabelColorSampleP.Text = "個人チャットのサンプル"
        '
        'LabelColorSampleSelfP
        '
        Me.LabelColorSampleSelfP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfP.AutoSize = True
        Me.LabelColorSampleSelfP.ForeColor = System.Drawing.Color.DarkSalmon
        Me.LabelColorSampleSelfP.Location = New System.Drawing.Point(149, 191)
        Me.LabelColorSampleSelfP.Name = "LabelColorSampleSelfP"
        Me.LabelColorSampleSelfP.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfP.TabIndex = 2
        Me.LabelColorSampleSelfP.Text = "自分のサンプル"
        '
        'LabelColorSampleSelfQ
        '
        Me.LabelColorSampleSelfQ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfQ.AutoSize = True
        Me.LabelColorSampleSelfQ.ForeColor = System.Drawing.Color.HotPink
        Me.LabelColorSampleSelfQ.Location = New System.Drawing.Point(149, 166)
        Me.LabelColorSampleSelfQ.Name = "LabelColorSampleSelfQ"
        Me.LabelColorSampleSelfQ.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfQ.TabIndex = 2
        Me.LabelColorSampleSelfQ.Text = "自分のサンプル"
        '
        'LabelColorSampleQ
        '
        Me.LabelColorSampleQ.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleQ.AutoSize = True
        Me.LabelColorSampleQ.ForeColor = System.Drawing.Color.HotPink
        Me.LabelColorSampleQ.Location = New System.Drawing.Point(3, 166)
        Me.LabelColorSampleQ.Name = "LabelColorSampleQ"
        Me.LabelColorSampleQ.Size = New System.Drawing.Size(131, 12)
        Me.LabelColorSampleQ.TabIndex = 2
        Me.LabelColorSampleQ.Text = "パーティーチャットのサンプル"
        '
        'LabelColorSampleSelfC
        '
        Me.LabelColorSampleSelfC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfC.AutoSize = True
        Me.LabelColorSampleSelfC.ForeColor = System.Drawing.Color.DarkKhaki
        Me.LabelColorSampleSelfC.Location = New System.Drawing.Point(149, 141)
        Me.LabelColorSampleSelfC.Name = "LabelColorSampleSelfC"
        Me.LabelColorSampleSelfC.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfC.TabIndex = 2
        Me.LabelColorSampleSelfC.Text = "自分のサンプル"
        '
        'LabelColorSampleC
        '
        Me.LabelColorSampleC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleC.AutoSize = True
        Me.LabelColorSampleC.ForeColor = System.Drawing.Color.DarkKhaki
        Me.LabelColorSampleC.Location = New System.Drawing.Point(3, 141)
        Me.LabelColorSampleC.Name = "LabelColorSampleC"
        Me.LabelColorSampleC.Size = New System.Drawing.Size(109, 12)
        Me.LabelColorSampleC.TabIndex = 2
        Me.LabelColorSampleC.Text = "同盟チャットのサンプル"
        '
        'LabelColorSampleSelfG
        '
        Me.LabelColorSampleSelfG.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSelfG.AutoSize = True
        Me.LabelColorSampleSelfG.ForeColor = System.Drawing.Color.LimeGreen
        Me.LabelColorSampleSelfG.Location = New System.Drawing.Point(149, 116)
        Me.LabelColorSampleSelfG.Name = "LabelColorSampleSelfG"
        Me.LabelColorSampleSelfG.Size = New System.Drawing.Size(77, 12)
        Me.LabelColorSampleSelfG.TabIndex = 2
        Me.LabelColorSampleSelfG.Text = "自分のサンプル"
        '
        'LabelColorSampleG
        '
        Me.LabelColorSampleG.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleG.AutoSize = True
        Me.LabelColorSampleG.ForeColor = System.Drawing.Color.LimeGreen
        Me.LabelColorSampleG.Location = New System.Drawing.Point(3, 116)
        Me.LabelColorSampleG.Name = "LabelColorSampleG"
        Me.LabelColorSampleG.Size = New System.Drawing.Size(109, 12)
        Me.LabelColorSampleG.TabIndex = 2
        Me.LabelColorSampleG.Text = "猟団チャットのサンプル"
        '
        'LabelColorSampleH
        '
        Me.LabelColorSampleH.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleH.AutoSize = True
        Me.LabelColorSampleH.ForeColor = System.Drawing.Color.Crimson
        Me.LabelColorSampleH.Location = New System.Drawing.Point(3, 90)
        Me.LabelColorSampleH.Name = "LabelColorSampleH"
        Me.LabelColorSampleH.Size = New System.Drawing.Size(121, 12)
        Me.LabelColorSampleH.TabIndex = 2
        Me.LabelColorSampleH.Text = "大討伐チャットのサンプル"
        '
        'LabelColorSampleF
        '
        Me.LabelColorSampleF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleF.AutoSize = True
        Me.LabelColorSampleF.ForeColor = System.Drawing.Color.Turquoise
        Me.LabelColorSampleF.Location = New System.Drawing.Point(3, 65)
        Me.LabelColorSampleF.Name = "LabelColorSampleF"
        Me.LabelColorSampleF.Size = New System.Drawing.Size(140, 12)
        Me.LabelColorSampleF.TabIndex = 2
        Me.LabelColorSampleF.Text = "今いる場所チャットのサンプル"
        '
        'LabelColorSampleSystem
        '
        Me.LabelColorSampleSystem.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleSystem.AutoSize = True
        Me.LabelColorSampleSystem.ForeColor = System.Drawing.Color.Gray
        Me.LabelColorSampleSystem.Location = New System.Drawing.Point(3, 15)
        Me.LabelColorSampleSystem.Name = "LabelColorSampleSystem"
        Me.LabelColorSampleSystem.Size = New System.Drawing.Size(136, 12)
        Me.LabelColorSampleSystem.TabIndex = 2
        Me.LabelColorSampleSystem.Text = "システムメッセージのサンプル"
        '
        'LabelColorSampleA
        '
        Me.LabelColorSampleA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelColorSampleA.AutoSize = True
        Me.LabelColorSampleA.ForeColor = System.Drawing.Color.Goldenrod
        Me.LabelColorSampleA.Location = New System.Drawing.Point(3, 40)
        Me.LabelColorSampleA.Name = "LabelColorSampleA"
        Me.LabelColorSampleA.Size = New System.Drawing.Size(109, 12)
        Me.LabelColorSampleA.TabIndex = 2
        Me.LabelColorSampleA.Text = "全体チャットのサンプル"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "今いる場所"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 215)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "パーティー"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "同盟"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "猟団"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 281)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "キーワード"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "背景色"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "個人"
        '
        'TabBouyomi
        '
        Me.TabBouyomi.Controls.Add(Me.TabControl2)
        Me.TabBouyomi.Location = New System.Drawing.Point(4, 22)
        Me.TabBouyomi.Name = "TabBouyomi"
        Me.TabBouyomi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBouyomi.Size = New System.Drawing.Size(431, 409)
        Me.TabBouyomi.TabIndex = 7
        Me.TabBouyomi.Text = "棒読みちゃん"
        Me.TabBouyomi.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(419, 360)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(411, 334)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "動作"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.CheckBoxBouyomiKeyword)
        Me.GroupBox20.Controls.Add(Me.CheckBoxBouyomiFriend)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 220)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(399, 109)
        Me.GroupBox20.TabIndex = 3
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "特殊条件"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendP)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendA)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendQ)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendF)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendC)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendH)
        Me.GroupBox21.Controls.Add(Me.CheckBoxBouyomiFriendG)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(387, 61)
        Me.GroupBox21.TabIndex = 1
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "フレンドの詳細条件"
        '
        'CheckBoxBouyomiFriendP
        '
        Me.CheckBoxBouyomiFriendP.AutoSize = True
        Me.CheckBoxBouyomiFriendP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxBouyomiFriendP.Name = "CheckBoxBouyomiFriendP"
        Me.CheckBoxBouyomiFriendP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiFriendP.TabIndex = 0
        Me.CheckBoxBouyomiFriendP.Text = "個人"
        Me.CheckBoxBouyomiFriendP.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendA
        '
        Me.CheckBoxBouyomiFriendA.AutoSize = True
        Me.CheckBoxBouyomiFriendA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxBouyomiFriendA.Name = "CheckBoxBouyomiFriendA"
        Me.CheckBoxBouyomiFriendA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiFriendA.TabIndex = 0
        Me.CheckBoxBouyomiFriendA.Text = "全体"
        Me.CheckBoxBouyomiFriendA.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendQ
        '
        Me.CheckBoxBouyomiFriendQ.AutoSize = True
        Me.CheckBoxBouyomiFriendQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxBouyomiFriendQ.Name = "CheckBoxBouyomiFriendQ"
        Me.CheckBoxBouyomiFriendQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxBouyomiFriendQ.TabIndex = 0
        Me.CheckBoxBouyomiFriendQ.Text = "パーティー"
        Me.CheckBoxBouyomiFriendQ.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendF
        '
        Me.CheckBoxBouyomiFriendF.AutoSize = True
        Me.CheckBoxBouyomiFriendF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxBouyomiFriendF.Name = "CheckBoxBouyomiFriendF"
        Me.CheckBoxBouyomiFriendF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxBouyomiFriendF.TabIndex = 0
        Me.CheckBoxBouyomiFriendF.Text = "今いる場所"
        Me.CheckBoxBouyomiFriendF.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendC
        '
        Me.CheckBoxBouyomiFriendC.AutoSize = True
        Me.CheckBoxBouyomiFriendC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxBouyomiFriendC.Name = "CheckBoxBouyomiFriendC"
        Me.CheckBoxBouyomiFriendC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiFriendC.TabIndex = 0
        Me.CheckBoxBouyomiFriendC.Text = "同盟"
        Me.CheckBoxBouyomiFriendC.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendH
        '
        Me.CheckBoxBouyomiFriendH.AutoSize = True
        Me.CheckBoxBouyomiFriendH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxBouyomiFriendH.Name = "CheckBoxBouyomiFriendH"
        Me.CheckBoxBouyomiFriendH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxBouyomiFriendH.TabIndex = 0
        Me.CheckBoxBouyomiFriendH.Text = "大討伐"
        Me.CheckBoxBouyomiFriendH.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriendG
        '
        Me.CheckBoxBouyomiFriendG.AutoSize = True
        Me.CheckBoxBouyomiFriendG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxBouyomiFriendG.Name = "CheckBoxBouyomiFriendG"
        Me.CheckBoxBouyomiFriendG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiFriendG.TabIndex = 0
        Me.CheckBoxBouyomiFriendG.Text = "猟団"
        Me.CheckBoxBouyomiFriendG.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiKeyword
        '
        Me.CheckBoxBouyomiKeyword.AutoSize = True
        Me.CheckBoxBouyomiKeyword.Location = New System.Drawing.Point(71, 18)
        Me.CheckBoxBouyomiKeyword.Name = "CheckBoxBouyomiKeyword"
        Me.CheckBoxBouyomiKeyword.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxBouyomiKeyword.TabIndex = 0
        Me.CheckBoxBouyomiKeyword.Text = "キーワード"
        Me.CheckBoxBouyomiKeyword.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiFriend
        '
        Me.CheckBoxBouyomiFriend.AutoSize = True
        Me.CheckBoxBouyomiFriend.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxBouyomiFriend.Name = "CheckBoxBouyomiFriend"
        Me.CheckBoxBouyomiFriend.Size = New System.Drawing.Size(59, 16)
        Me.CheckBoxBouyomiFriend.TabIndex = 0
        Me.CheckBoxBouyomiFriend.Text = "フレンド"
        Me.CheckBoxBouyomiFriend.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiP)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiQ)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiC)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiG)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiH)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiF)
        Me.GroupBox19.Controls.Add(Me.CheckBoxBouyomiA)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 149)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(399, 65)
        Me.GroupBox19.TabIndex = 2
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "読み上げ条件"
        '
        'CheckBoxBouyomiP
        '
        Me.CheckBoxBouyomiP.AutoSize = True
        Me.CheckBoxBouyomiP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxBouyomiP.Name = "CheckBoxBouyomiP"
        Me.CheckBoxBouyomiP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiP.TabIndex = 0
        Me.CheckBoxBouyomiP.Text = "個人"
        Me.CheckBoxBouyomiP.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiQ
        '
        Me.CheckBoxBouyomiQ.AutoSize = True
        Me.CheckBoxBouyomiQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxBouyomiQ.Name = "CheckBoxBouyomiQ"
        Me.CheckBoxBouyomiQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxBouyomiQ.TabIndex = 0
        Me.CheckBoxBouyomiQ.Text = "パーティー"
        Me.CheckBoxBouyomiQ.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiC
        '
        Me.CheckBoxBouyomiC.AutoSize = True
        Me.CheckBoxBouyomiC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxBouyomiC.Name = "CheckBoxBouyomiC"
        Me.CheckBoxBouyomiC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiC.TabIndex = 0
        Me.CheckBoxBouyomiC.Text = "同盟"
        Me.CheckBoxBouyomiC.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiG
        '
        Me.CheckBoxBouyomiG.AutoSize = True
        Me.CheckBoxBouyomiG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxBouyomiG.Name = "CheckBoxBouyomiG"
        Me.CheckBoxBouyomiG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiG.TabIndex = 0
        Me.CheckBoxBouyomiG.Text = "猟団"
        Me.CheckBoxBouyomiG.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiH
        '
        Me.CheckBoxBouyomiH.AutoSize = True
        Me.CheckBoxBouyomiH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxBouyomiH.Name = "CheckBoxBouyomiH"
        Me.CheckBoxBouyomiH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxBouyomiH.TabIndex = 0
        Me.CheckBoxBouyomiH.Text = "大討伐"
        Me.CheckBoxBouyomiH.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiF
        '
        Me.CheckBoxBouyomiF.AutoSize = True
        Me.CheckBoxBouyomiF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxBouyomiF.Name = "CheckBoxBouyomiF"
        Me.CheckBoxBouyomiF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxBouyomiF.TabIndex = 0
        Me.CheckBoxBouyomiF.Text = "今いる場所"
        Me.CheckBoxBouyomiF.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiA
        '
        Me.CheckBoxBouyomiA.AutoSize = True
        Me.CheckBoxBouyomiA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxBouyomiA.Name = "CheckBoxBouyomiA"
        Me.CheckBoxBouyomiA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxBouyomiA.TabIndex = 0
        Me.CheckBoxBouyomiA.Text = "全体"
        Me.CheckBoxBouyomiA.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.CheckBoxTalkWithName)
        Me.GroupBox18.Controls.Add(Me.GroupBoxBouyomiSkip)
        Me.GroupBox18.Controls.Add(Me.CheckBoxSkipTalkByTaskCount)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(399, 137)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "基本"
        '
        'CheckBoxTalkWithName
        '
        Me.CheckBoxTalkWithName.AutoSize = True
        Me.CheckBoxTalkWithName.Location = New System.Drawing.Point(6, 117)
        Me.CheckBoxTalkWithName.Name = "CheckBoxTalkWithName"
        Me.CheckBoxTalkWithName.Size = New System.Drawing.Size(111, 16)
        Me.CheckBoxTalkWithName.TabIndex = 2
        Me.CheckBoxTalkWithName.Text = "名前も読み上げる"
        Me.CheckBoxTalkWithName.UseVisualStyleBackColor = True
        '
        'GroupBoxBouyomiSkip
        '
        Me.GroupBoxBouyomiSkip.Controls.Add(Me.TextSkipMessage)
        Me.GroupBoxBouyomiSkip.Controls.Add(Me.UpDownTaskCount)
        Me.GroupBoxBouyomiSkip.Controls.Add(Me.Label20)
        Me.GroupBoxBouyomiSkip.Controls.Add(Me.CheckBoxTalkMessageWhenSkipTalk)
        Me.GroupBoxBouyomiSkip.Location = New System.Drawing.Point(9, 40)
        Me.GroupBoxBouyomiSkip.Name = "GroupBoxBouyomiSkip"
        Me.GroupBoxBouyomiSkip.Size = New System.Drawing.Size(384, 71)
        Me.GroupBoxBouyomiSkip.TabIndex = 1
        Me.GroupBoxBouyomiSkip.TabStop = False
        Me.GroupBoxBouyomiSkip.Text = "スキップ設定"
        '
        'TextSkipMessage
        '
        Me.TextSkipMessage.Location = New System.Drawing.Point(200, 41)
        Me.TextSkipMessage.Name = "TextSkipMessage"
        Me.TextSkipMessage.Size = New System.Drawing.Size(178, 19)
        Me.TextSkipMessage.TabIndex = 3
        '
        'UpDownTaskCount
        '
        Me.UpDownTaskCount.Location = New System.Drawing.Point(66, 18)
        Me.UpDownTaskCount.Name = "UpDownTaskCount"
        Me.UpDownTaskCount.Size = New System.Drawing.Size(45, 19)
        Me.UpDownTaskCount.TabIndex = 2
        Me.UpDownTaskCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDownTaskCount.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 12)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "残タスク数"
        '
        'CheckBoxTalkMessageWhenSkipTalk
        '
        Me.CheckBoxTalkMessageWhenSkipTalk.AutoSize = True
        Me.CheckBoxTalkMessageWhenSkipTalk.Location = New System.Drawing.Point(6, 43)
        Me.CheckBoxTalkMessageWhenSkipTalk.Name = "CheckBoxTalkMessageWhenSkipTalk"
        Me.CheckBoxTalkMessageWhenSkipTalk.Size = New System.Drawing.Size(188, 16)
        Me.CheckBoxTalkMessageWhenSkipTalk.TabIndex = 0
        Me.CheckBoxTalkMessageWhenSkipTalk.Text = "スキップ時にメッセージを読み上げる"
        Me.CheckBoxTalkMessageWhenSkipTalk.UseVisualStyleBackColor = True
        '
        'CheckBoxSkipTalkByTaskCount
        '
        Me.CheckBoxSkipTalkByTaskCount.AutoSize = True
        Me.CheckBoxSkipTalkByTaskCount.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxSkipTalkByTaskCount.Name = "CheckBoxSkipTalkByTaskCount"
        Me.CheckBoxSkipTalkByTaskCount.Size = New System.Drawing.Size(195, 16)
        Me.CheckBoxSkipTalkByTaskCount.TabIndex = 0
        Me.CheckBoxSkipTalkByTaskCount.Text = "残タスク数が一定以上でスキップする"
        Me.CheckBoxSkipTalkByTaskCount.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.CheckBoxBouyomiUseTalkTaskParameter)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(411, 334)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "声色"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.ListTalkTaskParameter)
        Me.GroupBox22.Controls.Add(Me.ButtonTalkTaskParameterAdd)
        Me.GroupBox22.Controls.Add(Me.CheckBoxAutoDetermineTalkTaskParameter)
        Me.GroupBox22.Controls.Add(Me.ButtonTalkTaskParameterRemove)
        Me.GroupBox22.Controls.Add(Me.ButtonTalkTaskParameterEdit)
        Me.GroupBox22.Location = New System.Drawing.Point(6, 26)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(399, 249)
        Me.GroupBox22.TabIndex = 9
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "声色設定"
        '
        'ListTalkTaskParameter
        '
        Me.ListTalkTaskParameter.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListTalkTaskParameter.ContextMenuStrip = Me.ContextMenuTalkTaskParameter
        Me.ListTalkTaskParameter.FullRowSelect = True
        Me.ListTalkTaskParameter.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListTalkTaskParameter.HideSelection = False
        Me.ListTalkTaskParameter.LabelWrap = False
        Me.ListTalkTaskParameter.Location = New System.Drawing.Point(6, 18)
        Me.ListTalkTaskParameter.MultiSelect = False
        Me.ListTalkTaskParameter.Name = "ListTalkTaskParameter"
        Me.ListTalkTaskParameter.Size = New System.Drawing.Size(387, 170)
        Me.ListTalkTaskParameter.TabIndex = 1
        Me.ListTalkTaskParameter.UseCompatibleStateImageBehavior = False
        Me.ListTalkTaskParameter.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "名前"
        Me.ColumnHeader8.Width = 74
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "ID"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "声質"
        Me.ColumnHeader10.Width = 56
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "音量"
        Me.ColumnHeader11.Width = 56
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "速度"
        Me.ColumnHeader12.Width = 56
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "音程"
        Me.ColumnHeader13.Width = 56
        '
        'ContextMenuTalkTaskParameter
        '
        Me.ContextMenuTalkTaskParameter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuTalkTaskParameterEdit, Me.MenuTalkTaskParameterRemove, Me.ToolStripMenuItem2, Me.MenuTalkTaskParameterAdd})
        Me.ContextMenuTalkTaskParameter.Name = "ContextMenuTalkTaskParameter"
        Me.ContextMenuTalkTaskParameter.Size = New System.Drawing.Size(159, 76)
        '
        'MenuTalkTaskParameterEdit
        '
        Me.MenuTalkTaskParameterEdit.Enabled = False
        Me.MenuTalkTaskParameterEdit.Name = "MenuTalkTaskParameterEdit"
        Me.MenuTalkTaskParameterEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.MenuTalkTaskParameterEdit.Size = New System.Drawing.Size(158, 22)
        Me.MenuTalkTaskParameterEdit.Text = "編集"
        '
        'MenuTalkTaskParameterRemove
        '
        Me.MenuTalkTaskParameterRemove.Enabled = False
        Me.MenuTalkTaskParameterRemove.Name = "MenuTalkTaskParameterRemove"
        Me.MenuTalkTaskParameterRemove.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MenuTalkTaskParameterRemove.Size = New System.Drawing.Size(158, 22)
        Me.MenuTalkTaskParameterRemove.Text = "削除"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(155, 6)
        '
        'MenuTalkTaskParameterAdd
        '
        Me.MenuTalkTaskParameterAdd.Name = "MenuTalkTaskParameterAdd"
        Me.MenuTalkTaskParameterAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuTalkTaskParameterAdd.Size = New System.Drawing.Size(158, 22)
        Me.MenuTalkTaskParameterAdd.Text = "追加"
        '
        'ButtonTalkTaskParameterAdd
        '
        Me.ButtonTalkTaskParameterAdd.Location = New System.Drawing.Point(215, 194)
        Me.ButtonTalkTaskParameterAdd.Name = "ButtonTalkTaskParameterAdd"
        Me.ButtonTalkTaskParameterAdd.Size = New System.Drawing.Size(56, 23)
        Me.ButtonTalkTaskParameterAdd.TabIndex = 7
        Me.ButtonTalkTaskParameterAdd.Text = "追加"
        Me.ButtonTalkTaskParameterAdd.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoDetermineTalkTaskParameter
        '
        Me.CheckBoxAutoDetermineTalkTaskParameter.AutoSize = True
        Me.CheckBoxAutoDetermineTalkTaskParameter.Location = New System.Drawing.Point(6, 223)
        Me.CheckBoxAutoDetermineTalkTaskParameter.Name = "CheckBoxAutoDetermineTalkTaskParameter"
        Me.CheckBoxAutoDetermineTalkTaskParameter.Size = New System.Drawing.Size(204, 16)
        Me.CheckBoxAutoDetermineTalkTaskParameter.TabIndex = 8
        Me.CheckBoxAutoDetermineTalkTaskParameter.Text = "声色が未登録時は自動的に決定する"
        Me.CheckBoxAutoDetermineTalkTaskParameter.UseVisualStyleBackColor = True
        '
        'ButtonTalkTaskParameterRemove
        '
        Me.ButtonTalkTaskParameterRemove.Enabled = False
        Me.ButtonTalkTaskParameterRemove.Location = New System.Drawing.Point(337, 194)
        Me.ButtonTalkTaskParameterRemove.Name = "ButtonTalkTaskParameterRemove"
        Me.ButtonTalkTaskParameterRemove.Size = New System.Drawing.Size(56, 23)
        Me.ButtonTalkTaskParameterRemove.TabIndex = 5
        Me.ButtonTalkTaskParameterRemove.Text = "削除"
        Me.ButtonTalkTaskParameterRemove.UseVisualStyleBackColor = True
        '
        'ButtonTalkTaskParameterEdit
        '
        Me.ButtonTalkTaskParameterEdit.Enabled = False
        Me.ButtonTalkTaskParameterEdit.Location = New System.Drawing.Point(277, 194)
        Me.ButtonTalkTaskParameterEdit.Name = "ButtonTalkTaskParameterEdit"
        Me.ButtonTalkTaskParameterEdit.Size = New System.Drawing.Size(56, 23)
        Me.ButtonTalkTaskParameterEdit.TabIndex = 6
        Me.ButtonTalkTaskParameterEdit.Text = "編集"
        Me.ButtonTalkTaskParameterEdit.UseVisualStyleBackColor = True
        '
        'CheckBoxBouyomiUseTalkTaskParameter
        '
        Me.CheckBoxBouyomiUseTalkTaskParameter.AutoSize = True
        Me.CheckBoxBouyomiUseTalkTaskParameter.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxBouyomiUseTalkTaskParameter.Name = "CheckBoxBouyomiUseTalkTaskParameter"
        Me.CheckBoxBouyomiUseTalkTaskParameter.Size = New System.Drawing.Size(124, 16)
        Me.CheckBoxBouyomiUseTalkTaskParameter.TabIndex = 0
        Me.CheckBoxBouyomiUseTalkTaskParameter.Text = "声色設定を使用する"
        Me.CheckBoxBouyomiUseTalkTaskParameter.UseVisualStyleBackColor = True
        '
        'TabNotify
        '
        Me.TabNotify.Controls.Add(Me.TabControl3)
        Me.TabNotify.Location = New System.Drawing.Point(4, 22)
        Me.TabNotify.Name = "TabNotify"
        Me.TabNotify.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNotify.Size = New System.Drawing.Size(431, 409)
        Me.TabNotify.TabIndex = 8
        Me.TabNotify.Text = "通知"
        Me.TabNotify.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.Location = New System.Drawing.Point(6, 6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(419, 360)
        Me.TabControl3.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox26)
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        Me.TabPage3.Controls.Add(Me.GroupBox25)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(411, 334)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "動作"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.CheckBoxUseGrowlNotify)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(399, 41)
        Me.GroupBox26.TabIndex = 6
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "基本"
        '
        'CheckBoxUseGrowlNotify
        '
        Me.CheckBoxUseGrowlNotify.AutoSize = True
        Me.CheckBoxUseGrowlNotify.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxUseGrowlNotify.Name = "CheckBoxUseGrowlNotify"
        Me.CheckBoxUseGrowlNotify.Size = New System.Drawing.Size(129, 16)
        Me.CheckBoxUseGrowlNotify.TabIndex = 0
        Me.CheckBoxUseGrowlNotify.Text = "Growl通知を使用する"
        Me.CheckBoxUseGrowlNotify.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.CheckBoxNotifyMe)
        Me.GroupBox23.Controls.Add(Me.GroupBox24)
        Me.GroupBox23.Controls.Add(Me.CheckBoxNotifyKeyword)
        Me.GroupBox23.Controls.Add(Me.CheckBoxNotifyFriend)
        Me.GroupBox23.Location = New System.Drawing.Point(6, 129)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(399, 109)
        Me.GroupBox23.TabIndex = 5
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "特殊条件"
        '
        'CheckBoxNotifyMe
        '
        Me.CheckBoxNotifyMe.AutoSize = True
        Me.CheckBoxNotifyMe.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxNotifyMe.Name = "CheckBoxNotifyMe"
        Me.CheckBoxNotifyMe.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyMe.TabIndex = 2
        Me.CheckBoxNotifyMe.Text = "自分"
        Me.CheckBoxNotifyMe.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendP)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendA)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendQ)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendF)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendC)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendH)
        Me.GroupBox24.Controls.Add(Me.CheckBoxNotifyFriendG)
        Me.GroupBox24.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(387, 61)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "フレンドの詳細条件"
        '
        'CheckBoxNotifyFriendP
        '
        Me.CheckBoxNotifyFriendP.AutoSize = True
        Me.CheckBoxNotifyFriendP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxNotifyFriendP.Name = "CheckBoxNotifyFriendP"
        Me.CheckBoxNotifyFriendP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyFriendP.TabIndex = 0
        Me.CheckBoxNotifyFriendP.Text = "個人"
        Me.CheckBoxNotifyFriendP.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendA
        '
        Me.CheckBoxNotifyFriendA.AutoSize = True
        Me.CheckBoxNotifyFriendA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxNotifyFriendA.Name = "CheckBoxNotifyFriendA"
        Me.CheckBoxNotifyFriendA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyFriendA.TabIndex = 0
        Me.CheckBoxNotifyFriendA.Text = "全体"
        Me.CheckBoxNotifyFriendA.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendQ
        '
        Me.CheckBoxNotifyFriendQ.AutoSize = True
        Me.CheckBoxNotifyFriendQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxNotifyFriendQ.Name = "CheckBoxNotifyFriendQ"
        Me.CheckBoxNotifyFriendQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxNotifyFriendQ.TabIndex = 0
        Me.CheckBoxNotifyFriendQ.Text = "パーティー"
        Me.CheckBoxNotifyFriendQ.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendF
        '
        Me.CheckBoxNotifyFriendF.AutoSize = True
        Me.CheckBoxNotifyFriendF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxNotifyFriendF.Name = "CheckBoxNotifyFriendF"
        Me.CheckBoxNotifyFriendF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxNotifyFriendF.TabIndex = 0
        Me.CheckBoxNotifyFriendF.Text = "今いる場所"
        Me.CheckBoxNotifyFriendF.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendC
        '
        Me.CheckBoxNotifyFriendC.AutoSize = True
        Me.CheckBoxNotifyFriendC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxNotifyFriendC.Name = "CheckBoxNotifyFriendC"
        Me.CheckBoxNotifyFriendC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyFriendC.TabIndex = 0
        Me.CheckBoxNotifyFriendC.Text = "同盟"
        Me.CheckBoxNotifyFriendC.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendH
        '
        Me.CheckBoxNotifyFriendH.AutoSize = True
        Me.CheckBoxNotifyFriendH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxNotifyFriendH.Name = "CheckBoxNotifyFriendH"
        Me.CheckBoxNotifyFriendH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxNotifyFriendH.TabIndex = 0
        Me.CheckBoxNotifyFriendH.Text = "大討伐"
        Me.CheckBoxNotifyFriendH.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriendG
        '
        Me.CheckBoxNotifyFriendG.AutoSize = True
        Me.CheckBoxNotifyFriendG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxNotifyFriendG.Name = "CheckBoxNotifyFriendG"
        Me.CheckBoxNotifyFriendG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyFriendG.TabIndex = 0
        Me.CheckBoxNotifyFriendG.Text = "猟団"
        Me.CheckBoxNotifyFriendG.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyKeyword
        '
        Me.CheckBoxNotifyKeyword.AutoSize = True
        Me.CheckBoxNotifyKeyword.Location = New System.Drawing.Point(125, 18)
        Me.CheckBoxNotifyKeyword.Name = "CheckBoxNotifyKeyword"
        Me.CheckBoxNotifyKeyword.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxNotifyKeyword.TabIndex = 0
        Me.CheckBoxNotifyKeyword.Text = "キーワード"
        Me.CheckBoxNotifyKeyword.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyFriend
        '
        Me.CheckBoxNotifyFriend.AutoSize = True
        Me.CheckBoxNotifyFriend.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxNotifyFriend.Name = "CheckBoxNotifyFriend"
        Me.CheckBoxNotifyFriend.Size = New System.Drawing.Size(59, 16)
        Me.CheckBoxNotifyFriend.TabIndex = 0
        Me.CheckBoxNotifyFriend.Text = "フレンド"
        Me.CheckBoxNotifyFriend.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyP)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyQ)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyC)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyG)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyH)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyF)
        Me.GroupBox25.Controls.Add(Me.CheckBoxNotifyA)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 58)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(399, 65)
        Me.GroupBox25.TabIndex = 4
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "通知条件"
        '
        'CheckBoxNotifyP
        '
        Me.CheckBoxNotifyP.AutoSize = True
        Me.CheckBoxNotifyP.Location = New System.Drawing.Point(6, 40)
        Me.CheckBoxNotifyP.Name = "CheckBoxNotifyP"
        Me.CheckBoxNotifyP.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyP.TabIndex = 0
        Me.CheckBoxNotifyP.Text = "個人"
        Me.CheckBoxNotifyP.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyQ
        '
        Me.CheckBoxNotifyQ.AutoSize = True
        Me.CheckBoxNotifyQ.Location = New System.Drawing.Point(319, 18)
        Me.CheckBoxNotifyQ.Name = "CheckBoxNotifyQ"
        Me.CheckBoxNotifyQ.Size = New System.Drawing.Size(70, 16)
        Me.CheckBoxNotifyQ.TabIndex = 0
        Me.CheckBoxNotifyQ.Text = "パーティー"
        Me.CheckBoxNotifyQ.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyC
        '
        Me.CheckBoxNotifyC.AutoSize = True
        Me.CheckBoxNotifyC.Location = New System.Drawing.Point(265, 18)
        Me.CheckBoxNotifyC.Name = "CheckBoxNotifyC"
        Me.CheckBoxNotifyC.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyC.TabIndex = 0
        Me.CheckBoxNotifyC.Text = "同盟"
        Me.CheckBoxNotifyC.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyG
        '
        Me.CheckBoxNotifyG.AutoSize = True
        Me.CheckBoxNotifyG.Location = New System.Drawing.Point(211, 18)
        Me.CheckBoxNotifyG.Name = "CheckBoxNotifyG"
        Me.CheckBoxNotifyG.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyG.TabIndex = 0
        Me.CheckBoxNotifyG.Text = "猟団"
        Me.CheckBoxNotifyG.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyH
        '
        Me.CheckBoxNotifyH.AutoSize = True
        Me.CheckBoxNotifyH.Location = New System.Drawing.Point(145, 18)
        Me.CheckBoxNotifyH.Name = "CheckBoxNotifyH"
        Me.CheckBoxNotifyH.Size = New System.Drawing.Size(60, 16)
        Me.CheckBoxNotifyH.TabIndex = 0
        Me.CheckBoxNotifyH.Text = "大討伐"
        Me.CheckBoxNotifyH.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyF
        '
        Me.CheckBoxNotifyF.AutoSize = True
        Me.CheckBoxNotifyF.Location = New System.Drawing.Point(60, 18)
        Me.CheckBoxNotifyF.Name = "CheckBoxNotifyF"
        Me.CheckBoxNotifyF.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxNotifyF.TabIndex = 0
        Me.CheckBoxNotifyF.Text = "今いる場所"
        Me.CheckBoxNotifyF.UseVisualStyleBackColor = True
        '
        'CheckBoxNotifyA
        '
        Me.CheckBoxNotifyA.AutoSize = True
        Me.CheckBoxNotifyA.Location = New System.Drawing.Point(6, 18)
        Me.CheckBoxNotifyA.Name = "CheckBoxNotifyA"
        Me.CheckBoxNotifyA.Size = New System.Drawing.Size(48, 16)
        Me.CheckBoxNotifyA.TabIndex = 0
        Me.CheckBoxNotifyA.Text = "全体"
        Me.CheckBoxNotifyA.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox27)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(411, 334)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Growl"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label24)
        Me.GroupBox27.Controls.Add(Me.Label23)
        Me.GroupBox27.Controls.Add(Me.Label22)
        Me.GroupBox27.Controls.Add(Me.UpDownGrowlPort)
        Me.GroupBox27.Controls.Add(Me.TextGrowlPassword)
        Me.GroupBox27.Controls.Add(Me.TextGrowlHost)
        Me.GroupBox27.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(399, 105)
        Me.GroupBox27.TabIndex = 0
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "基本"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(341, 12)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "*ホストのデフォルト値は127.0.0.1、パスワードは空白、ポートは23053です"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 12)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "パスワード："
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 12)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "ホスト/ポート："
        '
        'UpDownGrowlPort
        '
        Me.UpDownGrowlPort.Location = New System.Drawing.Point(239, 19)
        Me.UpDownGrowlPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.UpDownGrowlPort.Name = "UpDownGrowlPort"
        Me.UpDownGrowlPort.Size = New System.Drawing.Size(56, 19)
        Me.UpDownGrowlPort.TabIndex = 1
        Me.UpDownGrowlPort.Value = New Decimal(New Integer() {65535, 0, 0, 0})
        '
        'TextGrowlPassword
        '
        Me.TextGrowlPassword.Location = New System.Drawing.Point(115, 43)
        Me.TextGrowlPassword.Name = "TextGrowlPassword"
        Me.TextGrowlPassword.Size = New System.Drawing.Size(118, 19)
        Me.TextGrowlPassword.TabIndex = 0
        '
        'TextGrowlHost
        '
        Me.TextGrowlHost.Location = New System.Drawing.Point(115, 18)
        Me.TextGrowlHost.Name = "TextGrowlHost"
        Me.TextGrowlHost.Size = New System.Drawing.Size(118, 19)
        Me.TextGrowlHost.TabIndex = 0
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(372, 453)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(291, 453)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 2
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'OpenSoundFileDialog
        '
        Me.OpenSoundFileDialog.Filter = "*.wav|*.wav"
        '
        'CheckCopyByAscendingAlways
        '
        Me.CheckCopyByAscendingAlways.AutoSize = True
        Me.CheckCopyByAscendingAlways.Location = New System.Drawing.Point(8, 43)
        Me.CheckCopyByAscendingAlways.Name = "CheckCopyByAscendingAlways"
        Me.CheckCopyByAscendingAlways.Size = New System.Drawing.Size(293, 16)
        Me.CheckCopyByAscendingAlways.TabIndex = 2
        Me.CheckCopyByAscendingAlways.Text = "「発言者のみ/発言のみコピー」は常に時間順にコピーする"
        Me.CheckCopyByAscendingAlways.UseVisualStyleBackColor = True
        '
        'OptionDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(463, 488)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OptionDialog"
        Me.ShowInTaskbar = False
        Me.Text = "設定"
        Me.TabControl.ResumeLayout(False)
        Me.TabBasic.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ContextMenuPartnerCharacter.ResumeLayout(False)
        Me.ContextMenuFriendCharacter.ResumeLayout(False)
        Me.ContextMenuMyCharacter.ResumeLayout(False)
        Me.TabAction.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.UpDownUpdateInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabView.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.UpDownOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabFilter.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.TabSound.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabFlash.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabKeyword.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.ContextMenuKeyword.ResumeLayout(False)
        Me.TabColor.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabBouyomi.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBoxBouyomiSkip.ResumeLayout(False)
        Me.GroupBoxBouyomiSkip.PerformLayout()
        CType(Me.UpDownTaskCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.ContextMenuTalkTaskParameter.ResumeLayout(False)
        Me.TabNotify.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.UpDownGrowlPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
