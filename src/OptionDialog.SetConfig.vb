' SetConfig loads a LogViewerConfig into the option dialog, section by section: characters,
' general options, log format, sound, flash, colors, hotkey, keywords, voice reading and
' notifications. Each section copies the values into matching controls, and list sections build
' ListView rows whose Tag points back to the source object. Alongside the controls, it fills
' private fields with plain values and with Clone results for the character lists, log format,
' keywords and activation key. These fields stay apart from the controls. Last, it calls several
' event handlers directly, so that controls that depend on a checkbox or the key box match the
' loaded values.
Partial Public Class OptionDialog
    Inherits System.Windows.Forms.Form

#Region " METHODS "

    ' 設定値を画面に反映する
    Private Sub SetConfig(ByRef Config As LogViewerConfig)

        With Config
            ' キャラクター設定
            With .Character
                ' 自キャラ
                Dim LVItem As ListViewItem
                ' Each row shows the name in the first column and the ID as a sub-item, and its
                ' Tag keeps the Character object itself, so later code can get the object back
                ' from a selected row. Rows are only appended, never cleared, so the list is
                ' expected to start empty.
                For Each c As Character In .MyCharacters
                    LVItem = New ListViewItem(c.Name)
                    LVItem.SubItems.Add(c.ID)
                    LVItem.Tag = c
                    ListMyCharacter.Items.Add(LVItem)
                Next
                ' 友好なキャラ
                For Each c As Character In .FriendCharacters
                    LVItem = New ListViewItem(c.Name)
                    LVItem.SubItems.Add(c.ID)
                    LVItem.Tag = c
                    ListFriendCharacter.Items.Add(LVItem)
                Next
                ' パートナーキャラ
                For Each c As Character In .PartnerCharacters
                    LVItem = New ListViewItem(c.Name)
                    LVItem.SubItems.Add(c.ID)
                    LVItem.Tag = c
                    ListPartnerCharacter.Items.Add(LVItem)
                Next
            End With

            ' アクティブログ設定
            CheckAutoLoadActiveLog.Checked = .AutoLoadActiveLog
            ' Each checkbox simply mirrors one Boolean of the config. Setting Checked raises
            ' CheckedChanged only when the value actually differs from the designer default.
            CheckAutoReloadActiveLog.Checked = .AutoReloadActiveLog

            ' 自動的に上流ログを監視対象にする
            CheckAutoWatch.Checked = .IsAutoWatch

            ' 入室時に自動的に効果音を鳴らす
            CheckAutoPlaySound.Checked = .IsAutoPlaySound
            ' タスクトレイに格納する
            CheckMinimizeToTray.Checked = .IsMinimizeToTray
            ' レジストリを余起動時に読み込む
            CheckReadRegistry.Checked = .IsReadRegistry
            ' インストールディレクトリーパス
            TextInstallDirPath.Text = .InstallDirPath
            ' 強制的にアップデートする
            CheckForceUpdate.Checked = .IsForceUpdate
            ' 更新間隔
            UpDownUpdateInterval.Value = .UpdateInterval
            ' 起動時に次のファイルへの移動を許可する
            CheckBoxCanStartUpNext.Checked = .CanStartUpNext
            ' ファイルを読み込む指定は無視する
            CheckBoxIgnoreFileReadError.Checked = .IgnoreFileReadError
            ' 敬称
            TextHonorific.Text = .Honorific
            ' 常に昇順の時刻順でコピーする
            CheckCopyByAscendingAlways.Checked = .CopyByAscendingAlways
            ' 常に手前に表示する
            CheckTopMost.Checked = .TopMost
            ' 透過率を使う
            CheckUseOpacity.Checked = .UseOpacity
            ' 透過率
            UpDownOpacity.Value = .Opacity * 100
            ' 新しいログが上に表示
            CheckInsertLogTop.Checked = .SortType = SortType.DescendingOrder

            ' To.自分のログをフィルタリングしない
            CheckBoxDontFilterMe.Checked = .DontFilterMe
            ' To.友好のログをフィルタリングしない
            CheckBoxDontFilterFriend.Checked = .DontFilterFriend
            ' キーワードのログをフィルタリングしない
            CheckBoxDontFilterKeyword.Checked = .DontFilterKeyword
            ' パーティ参加を除外しない
            CheckBoxDontFilterJoinParty.Checked = .DontFilterJoinParty

            ' Clone returns Object, so DirectCast turns it back into CharacterList. These fields
            ' hold the cloned lists, while the ListView Tags above refer to the Character objects
            ' in Config's own lists.
            _MyCharacters = DirectCast(Config.Character.MyCharacters.Clone, CharacterList)
            _FriendCharacters = DirectCast(Config.Character.FriendCharacters.Clone, CharacterList)
            _PartnerCharacters = DirectCast(Config.Character.PartnerCharacters.Clone, CharacterList)
            ' These scalar copies record the values as loaded and sit beside the controls that
            ' show the same settings.
            _UpdateInterval = .UpdateInterval
            _IsForceUpdate = .IsForceUpdate
            _Opacity = .Opacity
            _UseOpacity = .UseOpacity
            _SortType = .SortType
            ' The log format is kept as a cloned LogFormat, separate from the radio buttons set
            ' further down.
            _OldLogFormat = DirectCast(.LogFormat.Clone, LogFormat)
            _DontFilterMe = .DontFilterMe
            _DontFilterFriend = .DontFilterFriend
            _DontFilterKeyword = .DontFilterKeyword
            _DontFilterJoinParty = .DontFilterJoinParty

            ' A new list is built on every call, and each Keyword is cloned one at a time, so
            ' _Keywords holds no items from Config.Keyword.Keywords itself.
            _Keywords = New List(Of Keyword)
            For Each k As Keyword In Config.Keyword.Keywords
                _Keywords.Add(DirectCast(k.Clone, Keyword))
            Next
            ' フォント
            LabelFont.Font = Config.Font
            ' The label shows the font name, a comma, then the Size and "pt". Size is a Single, so
            ' a 9.75-point font shows as "9.75pt" and a 9-point font as "9pt".
            LabelFont.Text = String.Format("{0},{1}pt", LabelFont.Font.Name, LabelFont.Font.Size)

            ' ログ形式
            ' 年出力タイプ
            If .LogFormat.YearFormatType = YearFormatType.YYYY Then
                RadioDateYYYYMMDD.Checked = True
            ElseIf .LogFormat.YearFormatType = YearFormatType.YY Then
                RadioDateYYMMDD.Checked = True
            ElseIf .LogFormat.MonthFormatType = MonthFormatType.MM Then
                RadioDateMMDD.Checked = True
            Else
                RadioDateNone.Checked = True
            End If

            ' 時間出力タイプ
            If .LogFormat.SecondFormatType = SecondFormatType.SS Then
                RadioTimeHHMMSS.Checked = True
            ElseIf .LogFormat.MinuteFormatType = MinuteFormatType.MM Then
                RadioTimeHHMM.Checked = True
            Else
                RadioTimeNone.Checked = True
            End If

            ' ID出力タイプ
            If .LogFormat.IDFormatType = IDFormatType.IDOnly Then
                RadioIDOnly.Checked = True
            ElseIf .LogFormat.IDFormatType = IDFormatType.NameWithID Then
                RadioNameWithID.Checked = True
            End If
        End With

        With Config.Sound
            ' サウンド設定
            CheckBoxA.Checked = .isPlayableA
            CheckBoxF.Checked = .isPlayableF
            CheckBoxG.Checked = .isPlayableG
            CheckBoxQ.Checked = .isPlayableQ
            CheckBoxP.Checked = .isPlayableP
            CheckBoxC.Checked = .isPlayableC
            CheckBoxH.Checked = .isPlayableH
            CheckBoxFriendA.Checked = .isPlayableFriendA
            CheckBoxFriendF.Checked = .isPlayableFriendF
            CheckBoxFriendG.Checked = .isPlayableFriendG
            CheckBoxFriendQ.Checked = .isPlayableFriendQ
            CheckBoxFriendP.Checked = .isPlayableFriendP
            CheckBoxFriendC.Checked = .isPlayableFriendC
            CheckBoxFriendH.Checked = .isPlayableFriendH
            CheckBoxMe.Checked = .isPlayableMe
            CheckBoxFriend.Checked = .isPlayableFriend
            CheckBoxKeyword.Checked = .isPlayableKeyword

            ' The file-name boxes get the stored text as is; no check is made that the files
            ' exist.
            TextSoundA.Text = .SoundFileNameA
            TextSoundF.Text = .SoundFileNameF
            TextSoundG.Text = .SoundFileNameG
            TextSoundQ.Text = .SoundFileNameQ
            TextSoundP.Text = .SoundFileNameP
            TextSoundC.Text = .SoundFileNameC
            TextSoundH.Text = .SoundFileNameH
            TextSoundFriend.Text = .SoundFileNameFriend
            TextSoundKeyword.Text = .SoundFileNameKeyword
        End With

        With Config.Flash
            CheckBoxFlashWindow.Checked = .IsFlashWindow
            CheckBoxNoFlashWindowByMine.Checked = .NoFlashWindowByMine
            CheckBoxFlashWindowA.Checked = .IsFlashWindowA
            CheckBoxFlashWindowF.Checked = .IsFlashWindowF
            CheckBoxFlashWindowG.Checked = .IsFlashWindowG
            CheckBoxFlashWindowQ.Checked = .IsFlashWindowQ
            CheckBoxFlashWindowP.Checked = .IsFlashWindowP
            CheckBoxFlashWindowC.Checked = .IsFlashWindowC
            CheckBoxFlashWindowH.Checked = .IsFlashWindowH
            CheckBoxFlashWindowFriend.Checked = .IsFlashWindowFriend
            CheckBoxFlashWindowKeyword.Checked = .IsFlashWindowKeyword
            CheckBoxFlashWindowFriendA.Checked = .IsFlashWindowFriendA
            CheckBoxFlashWindowFriendF.Checked = .IsFlashWindowFriendF
            CheckBoxFlashWindowFriendG.Checked = .IsFlashWindowFriendG
            CheckBoxFlashWindowFriendQ.Checked = .IsFlashWindowFriendQ
            CheckBoxFlashWindowFriendP.Checked = .IsFlashWindowFriendP
            CheckBoxFlashWindowFriendC.Checked = .IsFlashWindowFriendC
            CheckBoxFlashWindowFriendH.Checked = .IsFlashWindowFriendH
        End With

        ' Each color is shown twice: as the BackColor of a swatch label and as the ForeColor of a
        ' sample label. The back color also goes to Panel1.
        With Config.Color
            ' 文字色
            LabelColorBoxBack.BackColor = .BackColor
            Panel1.BackColor = .BackColor

            LabelColorBoxSystem.BackColor = .ChatColorSystem
            LabelColorSampleSystem.ForeColor = .ChatColorSystem

            LabelColorBoxA.BackColor = .ChatColorA
            LabelColorSampleA.ForeColor = .ChatColorA

            LabelColorBoxF.BackColor = .ChatColorF
            LabelColorSampleF.ForeColor = .ChatColorF

            LabelColorBoxH.BackColor = .ChatColorH
            LabelColorSampleH.ForeColor = .ChatColorH

            LabelColorBoxG.BackColor = .ChatColorG
            LabelColorSampleG.ForeColor = .ChatColorG

            LabelColorBoxQ.BackColor = .ChatColorQ
            LabelColorSampleQ.ForeColor = .ChatColorQ

            LabelColorBoxP.BackColor = .ChatColorP
            LabelColorSampleP.ForeColor = .ChatColorP

            LabelColorBoxC.BackColor = .ChatColorC
            LabelColorSampleC.ForeColor = .ChatColorC

            LabelColorBoxSelfA.BackColor = .ChatColorSelfA
            LabelColorSampleSelfA.ForeColor = .ChatColorSelfA

            LabelColorBoxSelfF.BackColor = .ChatColorSelfF
            LabelColorSampleSelfF.ForeColor = .ChatColorSelfF

            LabelColorBoxSelfH.BackColor = .ChatColorSelfH
            LabelColorSampleSelfH.ForeColor = .ChatColorSelfH

            LabelColorBoxSelfG.BackColor = .ChatColorSelfG
            LabelColorSampleSelfG.ForeColor = .ChatColorSelfG

            LabelColorBoxSelfQ.BackColor = .ChatColorSelfQ
            LabelColorSampleSelfQ.ForeColor = .ChatColorSelfQ

            LabelColorBoxSelfP.BackColor = .ChatColorSelfP
            LabelColorSampleSelfP.ForeColor = .ChatColorSelfP

            LabelColorBoxSelfC.BackColor = .ChatColorSelfC
            LabelColorSampleSelfC.ForeColor = .ChatColorSelfC

            ' The keyword sample is the one sample that takes both a fore color and a back color,
            ' each with its own swatch.
            LabelColorSampleKeyword.ForeColor = .KeywordForeColor
            LabelColorBoxKeywordFore.BackColor = .KeywordForeColor

            LabelColorSampleKeyword.BackColor = .KeywordBackColor
            LabelColorBoxKeywordBack.BackColor = .KeywordBackColor
        End With

        ' キー設定
        With Config.Key
            ' ホットキー登録失敗を無視する
            CheckBoxIngoreHotkeyRegistError.Checked = .IgnoreRegistHotkeyError

            ' アクティベート用のホットキーを使用する
            CheckBoxUseHotKeyForActivate.Checked = .UseActivateHotkey

            ' アクティベート用キー
            TextBox1.Text = .ActivateKey.Key
            ' The modifier checkboxes together with the key in TextBox1 make up the activation
            ' hotkey shown to the user.
            CheckBoxShift.Checked = .ActivateKey.IsShift
            CheckBoxCtrl.Checked = .ActivateKey.IsCtrl
            CheckBoxAlt.Checked = .ActivateKey.IsAlt
            ' A clone of the activation key as loaded is kept, apart from the controls that show
            ' it.
            _OldActivateKey = DirectCast(.ActivateKey.Clone(), KeyInfo)
        End With

        ' Keywords
        With Config.Keyword
            ' キーワード
            Dim LVItem As ListViewItem
            ' Each keyword row joins Keys with spaces for the first column and AndKeys and NotKeys
            ' for the sub-items, and its check state comes from Enabled. The Tag is the original
            ' Keyword, not the clone in _Keywords. HilightListViewItem runs before the row is
            ' added.
            For Each k As Keyword In .Keywords
                LVItem = New ListViewItem(Join(k.Keys.ToArray, " "))
                LVItem.Checked = k.Enabled
                LVItem.SubItems.Add(Join(k.AndKeys.ToArray, " "))
                LVItem.SubItems.Add(Join(k.NotKeys.ToArray, " "))
                LVItem.Tag = k
                HilightListViewItem(LVItem, k)

                ListKeyword.Items.Add(LVItem)
            Next
        End With

        ' 棒読み
        With Config.Bouyomi
            CheckBoxSkipTalkByTaskCount.Checked = .SkipTalkByTaskCount
            CheckBoxTalkMessageWhenSkipTalk.Checked = .TalkMessageWhenSkipTalk
            ' A NumericUpDown throws ArgumentOutOfRangeException when Value is outside its Minimum
            ' to Maximum range, so a stored task count outside the designed range stops the load
            ' here.
            UpDownTaskCount.Value = .TaskCount
            TextSkipMessage.Text = .SkipMessage

            CheckBoxBouyomiA.Checked = .IsTalkA
            CheckBoxBouyomiF.Checked = .IsTalkF
            CheckBoxBouyomiH.Checked = .IsTalkH
            CheckBoxBouyomiG.Checked = .IsTalkG
            CheckBoxBouyomiC.Checked = .IsTalkC
            CheckBoxBouyomiQ.Checked = .IsTalkQ
            CheckBoxBouyomiP.Checked = .IsTalkP
            CheckBoxTalkWithName.Checked = .IsTalkWithName

            CheckBoxBouyomiFriend.Checked = .IsTalkFriend
            CheckBoxBouyomiKeyword.Checked = .IsTalkKeyword
            CheckBoxBouyomiFriendA.Checked = .IsTalkFriendA
            CheckBoxBouyomiFriendF.Checked = .IsTalkFriendF
            CheckBoxBouyomiFriendH.Checked = .IsTalkFriendH
            CheckBoxBouyomiFriendG.Checked = .IsTalkFriendG
            CheckBoxBouyomiFriendC.Checked = .IsTalkFriendC
            CheckBoxBouyomiFriendQ.Checked = .IsTalkFriendQ
            CheckBoxBouyomiFriendP.Checked = .IsTalkFriendP
            CheckBoxBouyomiUseTalkTaskParameter.Checked = .UseTalkTaskParameter
            CheckBoxAutoDetermineTalkTaskParameter.Checked = .AutoDetermineTalkTaskParameter

            Dim LVItem As ListViewItem
            ' The rows follow the dictionary's enumeration order. t is read by indexing the
            ' dictionary with the key, which gives the same value as p.Value. The Tag holds the
            ' whole KeyValuePair, so both the character and its parameters can be got back from a
            ' row.
            For Each p As KeyValuePair(Of Character, TalkTaskParameter) In .VoiceDictionary
                Dim c As Character = p.Key
                Dim t As TalkTaskParameter = .VoiceDictionary(c)

                LVItem = New ListViewItem(c.Name)
                LVItem.SubItems.Add(c.ID)
                LVItem.SubItems.Add(t.vType.ToName)
                LVItem.SubItems.Add(IfDefault(t.iVolume))
                LVItem.SubItems.Add(IfDefault(t.iSpeed))
                LVItem.SubItems.Add(IfDefault(t.iTone))
                LVItem.Tag = p
                ListTalkTaskParameter.Items.Add(LVItem)
            Next
        End With

        ' Notify
        With Config.Notify
            ' The Growl toggle comes first; the individual notify flags follow it and are set
            ' whatever its value.
            CheckBoxUseGrowlNotify.Checked = .Growl.UseGrowl
            CheckBoxNotifyA.Checked = .IsNotifyA
            CheckBoxNotifyF.Checked = .IsNotifyF
            CheckBoxNotifyH.Checked = .IsNotifyH
            CheckBoxNotifyG.Checked = .IsNotifyG
            CheckBoxNotifyC.Checked = .IsNotifyC
            CheckBoxNotifyQ.Checked = .IsNotifyQ
            CheckBoxNotifyP.Checked = .IsNotifyP
            CheckBoxNotifyMe.Checked = .IsNotifyMe
            CheckBoxNotifyFriend.Checked = .IsNotifyFriend
            CheckBoxNotifyKeyword.Checked = .IsNotifyKeyword
            CheckBoxNotifyFriendA.Checked = .IsNotifyFriendA
            CheckBoxNotifyFriendF.Checked = .IsNotifyFriendF
            CheckBoxNotifyFriendH.Checked = .IsNotifyFriendH
            CheckBoxNotifyFriendG.Checked = .IsNotifyFriendG
            CheckBoxNotifyFriendC.Checked = .IsNotifyFriendC
            CheckBoxNotifyFriendQ.Checked = .IsNotifyFriendQ
            CheckBoxNotifyFriendP.Checked = .IsNotifyFriendP

            TextGrowlHost.Text = .Growl.Host
            TextGrowlPassword.Text = .Growl.Password
            ' As with the other NumericUpDown controls, a stored port outside the control's range
            ' raises ArgumentOutOfRangeException.
            UpDownGrowlPort.Value = .Growl.Port

            ' The Growl host, password and port are also kept in fields, as they were at load
            ' time.
            oldHost = .Growl.Host
            oldPass = .Growl.Password
            oldPort = .Growl.Port
        End With

        ' The handlers are called directly because CheckedChanged does not fire when a loaded
        ' value equals the designer default. Calling them makes sure the dependent controls match
        ' in every case. They receive Nothing as the event args, so these handlers must not read
        ' e.
        CheckForceUpdate_CheckedChanged(Me, Nothing)
        CheckUseOpacity_CheckedChanged(Me, Nothing)
        CheckBoxUseHotKeyForActivate_CheckedChanged(Me, Nothing)
        ' A KeyEventArgs is built from the stored key and passed to the KeyDown handler, so
        ' TextBox1 is processed as if that key had been pressed.
        TextBox_KeyDown(TextBox1, New KeyEventArgs(Config.Key.ActivateKey.Key))

    End Sub

#End Region ' METHODS

End Class
