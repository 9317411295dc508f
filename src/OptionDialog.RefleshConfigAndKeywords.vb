' Copies the option dialog's control states into a LogViewerConfig and runs the editors behind the
' colour swatches, install folder picker, hotkey box and keyword list. RefleshConfig only writes:
' list view rows carry their Character, Keyword or KeyValuePair object in Tag, and it builds new
' collections from those tags in row order, so the list views hold the edited state until it runs.
' LabelColorBox_Click keeps each swatch label's BackColor and its paired sample label in step, so
' RefleshConfig can read colours straight off the labels, and it raises _ColorChanged or
' _IsBackColorChanged when a colour really changes. The keyword routines keep each ListKeyword
' row's Tag and its three text columns aligned, and HilightListViewItem paints rows from either
' the keyword's own colours or the keyword sample label. Hotkey capture stores the pressed Keys
' value in TextBox1.Tag, which RefleshConfig later casts back.
Partial Public Class OptionDialog
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Assigns properties on the object config refers to and never assigns config itself. Every
	''' sub-object it touches (Character, LogFormat, Sound, Flash, Color, Key, Keyword, Bouyomi,
	''' Notify, ActivateKey, Growl) must already exist on config.
	''' </summary>
	Private Sub RefleshConfig(ByRef config As LogViewerConfig)

		With config
			' source
			Dim myCharacters = New CharacterList
			Dim friendCharacters = New CharacterList
			Dim partnerCharacters = New CharacterList
			For Each lvi As ListViewItem In ListMyCharacter.Items
				myCharacters.Add(DirectCast(lvi.Tag, Character))
			Next
			For Each lvi As ListViewItem In ListFriendCharacter.Items
				friendCharacters.Add(DirectCast(lvi.Tag, Character))
			Next
			For Each lvi As ListViewItem In ListPartnerCharacter.Items
				partnerCharacters.Add(DirectCast(lvi.Tag, Character))
			Next
			With .Character
				.MyCharacters = myCharacters
				.FriendCharacters = friendCharacters
				.PartnerCharacters = partnerCharacters
			End With
			.AutoLoadActiveLog = Me.CheckAutoLoadActiveLog.Checked
			.AutoReloadActiveLog = Me.CheckAutoReloadActiveLog.Checked
			.IsAutoWatch = Me.CheckAutoWatch.Checked
			.IsAutoPlaySound = Me.CheckAutoPlaySound.Checked
			.IsMinimizeToTray = Me.CheckMinimizeToTray.Checked
			.IsReadRegistry = Me.CheckReadRegistry.Checked
			.InstallDirPath = Me.TextInstallDirPath.Text
			.IsForceUpdate = Me.CheckForceUpdate.Checked
			' Convert.ToInt32 on a Decimal rounds to the nearest whole number, with halves going
			' to the even neighbour, so 2.5 gives 2.
			.UpdateInterval = Convert.ToInt32(Me.UpDownUpdateInterval.Value)
			.CanStartUpNext = Me.CheckBoxCanStartUpNext.Checked
			.IgnoreFileReadError = Me.CheckBoxIgnoreFileReadError.Checked
			' honorific
			.Honorific = Me.TextHonorific.Text
			' sort
			.CopyByAscendingAlways = Me.CheckCopyByAscendingAlways.Checked
			' font
			.Font = Me.LabelFont.Font
			' window
			.TopMost = Me.CheckTopMost.Checked
			.UseOpacity = Me.CheckUseOpacity.Checked
			' The up-down holds a percentage, so 80 becomes 80 / 100D = 0.8 before conversion to
			' Double.
			.Opacity = CDbl(Me.UpDownOpacity.Value / 100D)

			'loglist
			.SortType = If(Me.CheckInsertLogTop.Checked, SortType.DescendingOrder, SortType.AscendingOrder)
			.DontFilterMe = Me.CheckBoxDontFilterMe.Checked
			.DontFilterFriend = Me.CheckBoxDontFilterFriend.Checked
			.DontFilterKeyword = Me.CheckBoxDontFilterKeyword.Checked
			.DontFilterJoinParty = Me.CheckBoxDontFilterJoinParty.Checked

			'format
			If Me.RadioDateYYYYMMDD.Checked Then
				' The date radio buttons are tested in order and the first checked one sets all
				' three parts. If none is checked, the final Else gives the same year-month-day
				' result as this first option.
				.LogFormat.YearFormatType = YearFormatType.YYYY
				.LogFormat.MonthFormatType = MonthFormatType.MM
				.LogFormat.DayFormatType = DayFormatType.DD
			ElseIf Me.RadioDateYYMMDD.Checked Then
				.LogFormat.YearFormatType = YearFormatType.YY
				.LogFormat.MonthFormatType = MonthFormatType.MM
				.LogFormat.DayFormatType = DayFormatType.DD
			ElseIf Me.RadioDateMMDD.Checked Then
				.LogFormat.YearFormatType = YearFormatType.None
				.LogFormat.MonthFormatType = MonthFormatType.MM
				.LogFormat.DayFormatType = DayFormatType.DD
			ElseIf Me.RadioDateNone.Checked Then
				.LogFormat.YearFormatType = YearFormatType.None
				.LogFormat.MonthFormatType = MonthFormatType.None
				.LogFormat.DayFormatType = DayFormatType.None
			Else
				.LogFormat.YearFormatType = YearFormatType.YYYY
				.LogFormat.MonthFormatType = MonthFormatType.MM
				.LogFormat.DayFormatType = DayFormatType.DD
			End If
			' Same pattern for the time format: if no time radio button is checked, the Else falls
			' back to hour, minute and second, as in this first branch.
			If Me.RadioTimeHHMMSS.Checked Then
				.LogFormat.HourFormatType = HourFormatType.HH
				.LogFormat.MinuteFormatType = MinuteFormatType.MM
				.LogFormat.SecondFormatType = SecondFormatType.SS

			ElseIf Me.RadioTimeHHMM.Checked Then
				.LogFormat.HourFormatType = HourFormatType.HH
				.LogFormat.MinuteFormatType = MinuteFormatType.MM
				.LogFormat.SecondFormatType = SecondFormatType.None
			ElseIf Me.RadioTimeNone.Checked Then
				.LogFormat.HourFormatType = HourFormatType.None
				.LogFormat.MinuteFormatType = MinuteFormatType.None
				.LogFormat.SecondFormatType = SecondFormatType.None
			Else
				.LogFormat.HourFormatType = HourFormatType.HH
				.LogFormat.MinuteFormatType = MinuteFormatType.MM
				.LogFormat.SecondFormatType = SecondFormatType.SS
			End If
			' If neither ID option is checked, the Else stores IDOnly, the same as the first
			' branch.
			If Me.RadioIDOnly.Checked Then
				.LogFormat.IDFormatType = IDFormatType.IDOnly
			ElseIf Me.RadioNameWithID.Checked Then
				.LogFormat.IDFormatType = IDFormatType.NameWithID
			Else
				.LogFormat.IDFormatType = IDFormatType.IDOnly
			End If
			' WithID is not tied to any control here. It is copied from _OldLogFormat, so this
			' method passes that field's value through unchanged.
			.LogFormat.WithID = _OldLogFormat.WithID

		End With

		' Each sound checkbox maps to one flag. The file name boxes are stored as typed, with no
		' check here that the files exist.
		With config.Sound
			'sound
			.isPlayableA = Me.CheckBoxA.Checked
			.isPlayableF = Me.CheckBoxF.Checked
			.isPlayableG = Me.CheckBoxG.Checked
			.isPlayableQ = Me.CheckBoxQ.Checked
			.isPlayableP = Me.CheckBoxP.Checked
			.isPlayableC = Me.CheckBoxC.Checked
			.isPlayableH = Me.CheckBoxH.Checked
			.isPlayableFriendA = Me.CheckBoxFriendA.Checked
			.isPlayableFriendF = Me.CheckBoxFriendF.Checked
			.isPlayableFriendG = Me.CheckBoxFriendG.Checked
			.isPlayableFriendQ = Me.CheckBoxFriendQ.Checked
			.isPlayableFriendP = Me.CheckBoxFriendP.Checked
			.isPlayableFriendC = Me.CheckBoxFriendC.Checked
			.isPlayableFriendH = Me.CheckBoxFriendH.Checked
			.isPlayableMe = Me.CheckBoxMe.Checked
			.isPlayableFriend = Me.CheckBoxFriend.Checked
			.isPlayableKeyword = Me.CheckBoxKeyword.Checked
			'sound files
			.SoundFileNameA = Me.TextSoundA.Text
			.SoundFileNameF = Me.TextSoundF.Text
			.SoundFileNameG = Me.TextSoundG.Text
			.SoundFileNameQ = Me.TextSoundQ.Text
			.SoundFileNameP = Me.TextSoundP.Text
			.SoundFileNameC = Me.TextSoundC.Text
			.SoundFileNameH = Me.TextSoundH.Text
			.SoundFileNameFriend = Me.TextSoundFriend.Text
			.SoundFileNameKeyword = Me.TextSoundKeyword.Text

		End With
		With config.Flash
			'flash
			.IsFlashWindow = Me.CheckBoxFlashWindow.Checked
			.NoFlashWindowByMine = Me.CheckBoxNoFlashWindowByMine.Checked
			.IsFlashWindowA = Me.CheckBoxFlashWindowA.Checked
			.IsFlashWindowF = Me.CheckBoxFlashWindowF.Checked
			.IsFlashWindowG = Me.CheckBoxFlashWindowG.Checked
			.IsFlashWindowQ = Me.CheckBoxFlashWindowQ.Checked
			.IsFlashWindowP = Me.CheckBoxFlashWindowP.Checked
			.IsFlashWindowC = Me.CheckBoxFlashWindowC.Checked
			.IsFlashWindowH = Me.CheckBoxFlashWindowH.Checked
			.IsFlashWindowFriend = Me.CheckBoxFlashWindowFriend.Checked
			.IsFlashWindowKeyword = Me.CheckBoxFlashWindowKeyword.Checked
			.IsFlashWindowFriendA = Me.CheckBoxFlashWindowFriendA.Checked
			.IsFlashWindowFriendF = Me.CheckBoxFlashWindowFriendF.Checked
			.IsFlashWindowFriendG = Me.CheckBoxFlashWindowFriendG.Checked
			.IsFlashWindowFriendQ = Me.CheckBoxFlashWindowFriendQ.Checked
			.IsFlashWindowFriendP = Me.CheckBoxFlashWindowFriendP.Checked
			.IsFlashWindowFriendC = Me.CheckBoxFlashWindowFriendC.Checked
			.IsFlashWindowFriendH = Me.CheckBoxFlashWindowFriendH.Checked

		End With

		With config.Color
			' color
			.BackColor = Me.LabelColorBoxBack.BackColor
			.ChatColorSystem = Me.LabelColorBoxSystem.BackColor
			.ChatColorA = Me.LabelColorBoxA.BackColor
			.ChatColorF = Me.LabelColorBoxF.BackColor
			.ChatColorH = Me.LabelColorBoxH.BackColor
			.ChatColorG = Me.LabelColorBoxG.BackColor
			.ChatColorQ = Me.LabelColorBoxQ.BackColor
			.ChatColorP = Me.LabelColorBoxP.BackColor
			.ChatColorC = Me.LabelColorBoxC.BackColor
			.ChatColorSelfA = Me.LabelColorBoxSelfA.BackColor
			.ChatColorSelfF = Me.LabelColorBoxSelfF.BackColor
			.ChatColorSelfH = Me.LabelColorBoxSelfH.BackColor
			.ChatColorSelfG = Me.LabelColorBoxSelfG.BackColor
			.ChatColorSelfQ = Me.LabelColorBoxSelfQ.BackColor
			.ChatColorSelfP = Me.LabelColorBoxSelfP.BackColor
			.ChatColorSelfC = Me.LabelColorBoxSelfC.BackColor

			' Keyword colours come from the sample label, not from the two keyword swatches.
			' LabelColorBox_Click sets the swatch and the sample together, so they agree after
			' every accepted pick.
			.KeywordForeColor = Me.LabelColorSampleKeyword.ForeColor
			.KeywordBackColor = Me.LabelColorSampleKeyword.BackColor
		End With
		With config.Key
			'key
			.IgnoreRegistHotkeyError = Me.CheckBoxIngoreHotkeyRegistError.Checked
			.UseActivateHotkey = Me.CheckBoxUseHotKeyForActivate.Checked
			' The key value is the one TextBox_KeyDown stored in TextBox1.Tag. Modifier state
			' comes only from the three checkboxes below, never from that key event.
			.ActivateKey.Key = DirectCast(Me.TextBox1.Tag, System.Windows.Forms.Keys)
			.ActivateKey.IsShift = Me.CheckBoxShift.Checked
			.ActivateKey.IsCtrl = Me.CheckBoxCtrl.Checked
			.ActivateKey.IsAlt = Me.CheckBoxAlt.Checked
		End With

		' keyword
		With config.Keyword

			' Each row's check state is written into its Keyword's Enabled before the keyword is
			' added. Both the row order and the enabled state of the list view carry straight into
			' Keywords.
			Dim kl = New List(Of Keyword)
			For Each li As ListViewItem In Me.ListKeyword.Items
				Dim k = DirectCast(li.Tag, Keyword)
				k.Enabled = li.Checked
				kl.Add(k)
			Next
			.Keywords = kl

		End With

		'bouyomi
		With config.Bouyomi
			.SkipTalkByTaskCount = Me.CheckBoxSkipTalkByTaskCount.Checked
			.TalkMessageWhenSkipTalk = Me.CheckBoxTalkMessageWhenSkipTalk.Checked
			.TaskCount = Convert.ToInt32(Me.UpDownTaskCount.Value)
			.SkipMessage = Me.TextSkipMessage.Text

			.IsTalkA = Me.CheckBoxBouyomiA.Checked
			.IsTalkF = Me.CheckBoxBouyomiF.Checked
			.IsTalkH = Me.CheckBoxBouyomiH.Checked
			.IsTalkG = Me.CheckBoxBouyomiG.Checked
			.IsTalkC = Me.CheckBoxBouyomiC.Checked
			.IsTalkQ = Me.CheckBoxBouyomiQ.Checked
			.IsTalkP = Me.CheckBoxBouyomiP.Checked
			.IsTalkWithName = Me.CheckBoxTalkWithName.Checked
			.IsTalkFriend = Me.CheckBoxBouyomiFriend.Checked
			.IsTalkKeyword = Me.CheckBoxBouyomiKeyword.Checked
			.IsTalkFriendA = Me.CheckBoxBouyomiFriendA.Checked
			.IsTalkFriendF = Me.CheckBoxBouyomiFriendF.Checked
			.IsTalkFriendH = Me.CheckBoxBouyomiFriendH.Checked
			.IsTalkFriendG = Me.CheckBoxBouyomiFriendG.Checked
			.IsTalkFriendC = Me.CheckBoxBouyomiFriendC.Checked
			.IsTalkFriendQ = Me.CheckBoxBouyomiFriendQ.Checked
			.IsTalkFriendP = Me.CheckBoxBouyomiFriendP.Checked

			.UseTalkTaskParameter = Me.CheckBoxBouyomiUseTalkTaskParameter.Checked
			.AutoDetermineTalkTaskParameter = Me.CheckBoxAutoDetermineTalkTaskParameter.Checked

			' Each row's Tag is a KeyValuePair(Of Character, TalkTaskParameter). The pairs are
			' re-added in list order into a new dictionary whose constructor receives a
			' CharacterComparer.
			Dim dictionary = New SerializableDictionary(Of Character, TalkTaskParameter)(New CharacterComparer)
			For Each lv As ListViewItem In Me.ListTalkTaskParameter.Items
				Dim pair = DirectCast(lv.Tag, KeyValuePair(Of Character, TalkTaskParameter))
				dictionary.Add(pair.Key, pair.Value)
			Next
			.VoiceDictionary = dictionary

		End With

		'notification
		With config.Notify
			' Growl host, password and port are copied as entered. The port goes through the same
			' Convert.ToInt32 rounding as the other up-down values.
			.Growl.UseGrowl = Me.CheckBoxUseGrowlNotify.Checked

			.IsNotifyA = Me.CheckBoxNotifyA.Checked
			.IsNotifyF = Me.CheckBoxNotifyF.Checked
			.IsNotifyH = Me.CheckBoxNotifyH.Checked
			.IsNotifyG = Me.CheckBoxNotifyG.Checked
			.IsNotifyC = Me.CheckBoxNotifyC.Checked
			.IsNotifyQ = Me.CheckBoxNotifyQ.Checked
			.IsNotifyP = Me.CheckBoxNotifyP.Checked
			.IsNotifyMe = Me.CheckBoxNotifyMe.Checked
			.IsNotifyFriend = Me.CheckBoxNotifyFriend.Checked
			.IsNotifyKeyword = Me.CheckBoxNotifyKeyword.Checked
			.IsNotifyFriendA = Me.CheckBoxNotifyFriendA.Checked
			.IsNotifyFriendF = Me.CheckBoxNotifyFriendF.Checked
			.IsNotifyFriendH = Me.CheckBoxNotifyFriendH.Checked
			.IsNotifyFriendG = Me.CheckBoxNotifyFriendG.Checked
			.IsNotifyFriendC = Me.CheckBoxNotifyFriendC.Checked
			.IsNotifyFriendQ = Me.CheckBoxNotifyFriendQ.Checked
			.IsNotifyFriendP = Me.CheckBoxNotifyFriendP.Checked

			.Growl.Host = Me.TextGrowlHost.Text
			.Growl.Password = Me.TextGrowlPassword.Text
			.Growl.Port = Convert.ToInt32(Me.UpDownGrowlPort.Value)

		End With
	End Sub

	''' <summary>
	''' Shared click handler for every colour swatch label. It opens a ColorDialog seeded with the
	''' clicked swatch's colour and a palette chosen by swatch. On acceptance it copies the colour
	''' to the swatch and its paired sample, then sets a change flag if the colour differs.
	''' </summary>
	Private Sub LabelColorBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
		LabelColorBoxA.Click, LabelColorBoxG.Click, LabelColorBoxF.Click, LabelColorBoxP.Click, LabelColorBoxQ.Click, LabelColorBoxC.Click, _
		LabelColorBoxBack.Click, LabelColorBoxSelfP.Click, LabelColorBoxSelfQ.Click, LabelColorBoxSelfC.Click, LabelColorBoxSelfG.Click, _
		LabelColorBoxSelfF.Click, LabelColorBoxSelfA.Click, LabelColorBoxKeywordBack.Click, LabelColorBoxKeywordFore.Click, LabelColorBoxSelfH.Click, LabelColorBoxH.Click, LabelColorBoxSystem.Click

		' This list only decides which palette is offered. The Self swatches get a palette built
		' from the Self colours; every other chat swatch, including LabelColorBoxSystem, falls
		' into the plain-colour palette branch.
		Dim selfLabels = New ArrayList
		selfLabels.AddRange(New Label() {Me.LabelColorBoxSelfA, Me.LabelColorBoxSelfF, Me.LabelColorBoxSelfG, Me.LabelColorBoxSelfC, Me.LabelColorBoxSelfQ, Me.LabelColorBoxSelfP, Me.LabelColorBoxSelfH})

		Dim colorDialog1 As ColorDialog = New ColorDialog()
		' The starting colour is captured before the dialog opens, so the change flags below can
		' compare against it. A sender that is not a Label makes DirectCast throw.
		Dim oldColor As Color = DirectCast(sender, Label).BackColor

		colorDialog1.AnyColor = True
		colorDialog1.AllowFullOpen = True

		' CustomColors takes Win32 colour integers, so ColorTranslator.ToWin32 converts the
		' swatches' current colours. Those colours are placed first so the user can get back to
		' them.
		If sender Is LabelColorBoxBack Then
			'カスタム色のデフォルト色以外は白 
			colorDialog1.CustomColors = New Integer() { _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxBack.BackColor), _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF _
			}
		ElseIf sender Is LabelColorBoxKeywordBack Then
			'カスタム色のデフォルト色以外は無難な色に 
			colorDialog1.CustomColors = New Integer() { _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxKeywordBack.BackColor), _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HDEC4B0, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF _
			}
		ElseIf sender Is LabelColorBoxKeywordFore Then
			'カスタム色のデフォルト色以外は無難な色に 
			colorDialog1.CustomColors = New Integer() { _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxKeywordFore.BackColor), _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&H0, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF, _
					&HFFFFFF _
			}
		ElseIf Not (selfLabels.Contains(sender)) Then
			' The first seven custom slots mirror the current plain chat colours, in A, F, H, G,
			' C, Q, P order, so the other channels' colours are at hand while one is being picked.
			' The fixed values follow them.
			colorDialog1.CustomColors = New Integer() { _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxA.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxF.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxH.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxG.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxC.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxQ.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxP.BackColor), _
					&HFFFFFF, _
				&H59BFE6, _
				&HDBE76D, _
				&H5B5BFF, _
				&H54D654, _
				&HFF6FB7, _
				&HB56AFF, _
				&H809AEA _
			}

		Else
			' The same layout as the plain branch, but filled from the Self swatches in the same
			' A, F, H, G, C, Q, P order.
			colorDialog1.CustomColors = New Integer() { _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfA.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfF.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfH.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfG.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfC.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfQ.BackColor), _
					System.Drawing.ColorTranslator.ToWin32(Me.LabelColorBoxSelfP.BackColor), _
					&HFFFFFF, _
					&H1B8EBA, _
					&HB8C921, _
					&H1C1CE3, _
					&H29AB29, _
					&HFF379B, _
					&H952BFF, _
					&H3661DE _
			}
		End If
		' Set after CustomColors so the dialog opens on the clicked swatch's current colour.
		colorDialog1.Color = oldColor

		'ダイアログ表示 
		If colorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
			'色の設定
			If sender Is LabelColorBoxSystem Then
				' Any result other than Cancel applies the colour. Each chat swatch sets its own
				' BackColor and its sample label's ForeColor, so the sample previews text in that
				' colour.
				Me.LabelColorBoxSystem.BackColor = colorDialog1.Color
				Me.LabelColorSampleSystem.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxA Then
				Me.LabelColorBoxA.BackColor = colorDialog1.Color
				Me.LabelColorSampleA.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxF Then
				Me.LabelColorBoxF.BackColor = colorDialog1.Color
				Me.LabelColorSampleF.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxH Then
				Me.LabelColorBoxH.BackColor = colorDialog1.Color
				Me.LabelColorSampleH.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxG Then
				Me.LabelColorBoxG.BackColor = colorDialog1.Color
				Me.LabelColorSampleG.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxQ Then
				Me.LabelColorBoxQ.BackColor = colorDialog1.Color
				Me.LabelColorSampleQ.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxP Then
				Me.LabelColorBoxP.BackColor = colorDialog1.Color
				Me.LabelColorSampleP.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxC Then
				Me.LabelColorBoxC.BackColor = colorDialog1.Color
				Me.LabelColorSampleC.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfA Then
				Me.LabelColorBoxSelfA.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfA.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfF Then
				Me.LabelColorBoxSelfF.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfF.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfH Then
				Me.LabelColorBoxSelfH.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfH.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfG Then
				Me.LabelColorBoxSelfG.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfG.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfQ Then
				Me.LabelColorBoxSelfQ.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfQ.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfP Then
				Me.LabelColorBoxSelfP.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfP.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxSelfC Then
				Me.LabelColorBoxSelfC.BackColor = colorDialog1.Color
				Me.LabelColorSampleSelfC.ForeColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxBack Then
				' The background swatch also repaints Panel1, so the sample labels are shown over
				' the new background.
				Me.Panel1.BackColor = colorDialog1.Color
				Me.LabelColorBoxBack.BackColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxKeywordBack Then
				' Keyword back sets the sample's BackColor and keyword fore sets its ForeColor,
				' which is where RefleshConfig and HilightListViewItem read them from.
				Me.LabelColorBoxKeywordBack.BackColor = colorDialog1.Color
				Me.LabelColorSampleKeyword.BackColor = colorDialog1.Color
			ElseIf sender Is LabelColorBoxKeywordFore Then
				Me.LabelColorBoxKeywordFore.BackColor = colorDialog1.Color
				Me.LabelColorSampleKeyword.ForeColor = colorDialog1.Color
			End If

			' The flags are set only when the colour really differs, so confirming the same colour
			' leaves them untouched. The background colour is tracked apart from all other
			' colours.
			If colorDialog1.Color <> oldColor Then
				If sender Is LabelColorBoxBack Then
					Me._IsBackColorChanged = True
				Else
					Me._ColorChanged = True
				End If

				' Rows without their own colours copy LabelColorSampleKeyword in
				' HilightListViewItem, so every row is repainted to follow a new keyword colour.
				If sender Is Me.LabelColorBoxKeywordBack OrElse sender Is Me.LabelColorBoxKeywordFore Then
					For Each li As ListViewItem In Me.ListKeyword.Items
						HilightListViewItem(li, DirectCast(li.Tag, Keyword))
					Next
				End If

			End If
		End If
		' A new dialog is created on each click and disposed once the result has been handled.
		colorDialog1.Dispose()

	End Sub

	''' <summary>
	''' The folder browser starts at the current path only when that directory exists. The text box
	''' changes only when the user confirms with OK.
	''' </summary>
	Private Sub ButtonInstallDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInstallDir.Click
		Dim fbd As New FolderBrowserDialog
		If System.IO.Directory.Exists(Me.TextInstallDirPath.Text) Then
			fbd.SelectedPath = Me.TextInstallDirPath.Text
		End If
		If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
			Me.TextInstallDirPath.Text = fbd.SelectedPath
		End If
		fbd.Dispose()

	End Sub

	''' <summary>
	''' Turns the pressed KeyCode into display text through hkm. Any exception from that lookup is
	''' treated like an empty result. When the result is empty, the box keeps its previous text and
	''' Tag, so RefleshConfig still sees the last accepted key.
	''' </summary>
	Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
		Dim tb As TextBox = DirectCast(sender, TextBox)
		Dim hk As String = String.Empty
		Dim key As Keys = e.KeyCode

		Try
			hk = hkm(key)
		Catch ex As Exception
			hk = String.Empty
		End Try
		If hk <> String.Empty Then
			tb.Text = hk
			tb.Tag = key
		End If
		' キーイベントのキャンセル 
		e.SuppressKeyPress = True
	End Sub

	''' <summary>
	''' Marking every key as an input key lets keys the form would otherwise use for navigation,
	''' such as Tab, the arrow keys and Enter, reach TextBox_KeyDown and be captured.
	''' </summary>
	Private Sub TextBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles TextBox1.PreviewKeyDown
		e.IsInputKey = True
	End Sub
	''' <summary>
	''' Compares two sequences item by item in enumeration order, using Equals on the first
	''' sequence's items. For {1,2} against {1,2,3}, both items match, then y still has an item, so
	''' the result is False. Two empty sequences give True. A Nothing item in the first sequence
	''' throws at Equals.
	''' </summary>
	Private Function CollectionComp(ByVal enumerable1 As System.Collections.IEnumerable, ByVal enumerable2 As System.Collections.IEnumerable) As Boolean
		Dim x As System.Collections.IEnumerator = enumerable1.GetEnumerator
		Dim y As System.Collections.IEnumerator = enumerable2.GetEnumerator
		Do While x.MoveNext

			If Not y.MoveNext Then
				Return False
			End If
			Dim itemX As Object = x.Current
			Dim itemY As Object = y.Current
			If Not itemX.Equals(itemY) Then
				Return False
			End If
		Loop
		Return Not y.MoveNext()
	End Function

	''' <summary>
	''' Adds a row only when the dialog returns OK. The main column and sub-items 1 and 2 hold the
	''' joined Keys, AndKeys and NotKeys; Join without a delimiter uses a space. EditKeyword relies
	''' on these sub-item indexes. New rows start checked, so RefleshConfig stores the keyword as
	''' enabled.
	''' </summary>
	Private Sub AddKeyword()
		Using kd As New KeywordDialog
			If kd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
				Dim k = kd.Keyword
				Dim lvi = New ListViewItem(Join(k.Keys.ToArray))
				lvi.Checked = True
				lvi.SubItems.Add(Join(k.AndKeys.ToArray))
				lvi.SubItems.Add(Join(k.NotKeys.ToArray))

				lvi.Tag = k
				HilightListViewItem(lvi, k)
				Me.ListKeyword.Items.Add(lvi)
			End If
		End Using

	End Sub

	''' <summary>
	''' Acts on the first selected row only. The existing keyword is handed to KeywordDialog, and
	''' the row's text, Tag and colours are rewritten only when the returned keyword is not Equals
	''' to the original.
	''' </summary>
	Private Sub EditKeyword()
		If Me.ListKeyword.SelectedItems.Count > 0 Then
			Dim sitem = Me.ListKeyword.SelectedItems(0)
			Dim i As Integer = sitem.Index
			Dim lvi As ListViewItem = Me.ListKeyword.Items(i)
			Dim k As Keyword = DirectCast(lvi.Tag, Keyword)
			Using kw As New KeywordDialog
				kw.Keyword = k
				If kw.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
					If Not k.Equals(kw.Keyword) Then
						lvi.Text = Join(kw.Keyword.Keys.ToArray)
						lvi.SubItems(1).Text = Join(kw.Keyword.AndKeys.ToArray)
						lvi.SubItems(2).Text = Join(kw.Keyword.NotKeys.ToArray)
						lvi.Tag = kw.Keyword
						HilightListViewItem(lvi, kw.Keyword)
					End If

				End If
			End Using

		End If
	End Sub

	''' <summary>
	''' Removes the first selected row at once, with no confirmation. Its keyword leaves Keywords
	''' the next time RefleshConfig runs.
	''' </summary>
	Private Sub RemoveKeyword()
		If Me.ListKeyword.SelectedItems.Count > 0 Then
			Dim sitem = Me.ListKeyword.SelectedItems(0)
			Dim i As Integer = sitem.Index
			Dim lvi As ListViewItem = Me.ListKeyword.Items(i)
			Me.ListKeyword.Items.Remove(lvi)
		End If
	End Sub

	''' <summary>
	''' Moves the first selected row up by removing it and reinserting it one index lower; a row at
	''' index 3 ends at index 2. BeginUpdate and EndUpdate keep the list from redrawing in between.
	''' The moved row is reselected and focused so repeated clicks keep moving it, and index 0 is
	''' left alone.
	''' </summary>
	Private Sub UpKeyword()
		If Me.ListKeyword.SelectedItems.Count > 0 Then
			Dim sitem = Me.ListKeyword.SelectedItems(0)
			Dim i As Integer = sitem.Index
			Dim lvi As ListViewItem = Me.ListKeyword.Items(i)

			If i <> 0 Then
				Me.ListKeyword.BeginUpdate()
				Me.ListKeyword.Items.Remove(lvi)
				Me.ListKeyword.Items.Insert(i - 1, lvi)
				Me.ListKeyword.Items(i - 1).Selected = True
				Me.ListKeyword.Items(i - 1).Focused = True
				Me.ListKeyword.EndUpdate()
			End If
		End If

	End Sub

	''' <summary>
	''' Mirror of UpKeyword. With five rows, a row at index 4 is last and stays put, while a row at
	''' index 2 moves to index 3 and stays selected.
	''' </summary>
	Private Sub DownKeyword()
		If Me.ListKeyword.SelectedItems.Count > 0 Then
			Dim sitem = Me.ListKeyword.SelectedItems(0)
			Dim i As Integer = sitem.Index
			Dim lvi As ListViewItem = Me.ListKeyword.Items(i)
			If i <> Me.ListKeyword.Items.Count - 1 Then
				Me.ListKeyword.BeginUpdate()
				Me.ListKeyword.Items.Remove(lvi)
				Me.ListKeyword.Items.Insert(i + 1, lvi)
				Me.ListKeyword.Items(i + 1).Selected = True
				Me.ListKeyword.Items(i + 1).Focused = True
				Me.ListKeyword.EndUpdate()
			End If
		End If

	End Sub

	''' <summary>
	''' Only the item's own colours are set, and UseItemStyleForSubItems False keeps the sub-item
	''' columns from being forced to the same style.
	''' </summary>
	Private Sub HilightListViewItem(ByVal li As ListViewItem, ByVal k As Keyword)
		li.UseItemStyleForSubItems = False
		If k.UseOwnColor Then
			' A keyword colour equal to Nothing, the default Color, counts as unset and falls back
			' to black text or a white background.
			If k.ForeColor <> Nothing Then
				li.ForeColor = k.ForeColor
			Else
				li.ForeColor = Color.Black
			End If
			If k.BackColor <> Nothing Then
				li.BackColor = k.BackColor
			Else
				li.BackColor = Color.White
			End If
		Else
			' Without its own colours, the row copies the keyword sample label. This is why
			' LabelColorBox_Click repaints all rows after a keyword colour change.
			li.ForeColor = LabelColorSampleKeyword.ForeColor
			li.BackColor = LabelColorSampleKeyword.BackColor
		End If
	End Sub

	''' <summary>
	''' Edit and remove are enabled whenever a row is selected. Up is disabled for the first row and
	''' down for the last; with three rows, selecting index 2 enables up but not down. A deselection
	''' event disables all of them.
	''' </summary>
	Private Sub ListKeyword_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListKeyword.ItemSelectionChanged
		Dim r = e.IsSelected
		Me.ButtonKeywordEdit.Enabled = r
		Me.ButtonKeywordRemove.Enabled = r
		Me.MenuKeywordEdit.Enabled = r
		Me.MenuKeywordRemove.Enabled = r
		r = r And Not (e.ItemIndex = 0)
		Dim rr = e.IsSelected And Not (e.ItemIndex = Me.ListKeyword.Items.Count - 1)
		Me.ButtonKeywordUp.Enabled = r
		Me.ButtonKeywordDown.Enabled = rr
		Me.MenuKeywordUp.Enabled = r
		Me.MenuKeywordDown.Enabled = rr

	End Sub

	''' <summary>
	''' The buttons and the context menu items call the same keyword routines, so both routes behave
	''' the same.
	''' </summary>
	Private Sub ButtonKeywordAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeywordAdd.Click
		AddKeyword()
	End Sub

	Private Sub ButtonKeywordEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeywordEdit.Click

		EditKeyword()
	End Sub

	Private Sub ButtonKeywordRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeywordRemove.Click
		RemoveKeyword()
	End Sub

	Private Sub ButtonKeywordUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeywordUp.Click
		UpKeyword()
	End Sub

	Private Sub ButtonKeywordDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeywordDown.Click
		DownKeyword()
	End Sub

	Private Sub MenuKeywordEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKeywordEdit.Click
		EditKeyword()
	End Sub

	Private Sub MenuKeywordRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKeywordRemove.Click
		RemoveKeyword()
	End Sub

	Private Sub MenuKeywordAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKeywordAdd.Click
		AddKeyword()
	End Sub

	Private Sub MenuKeywordUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKeywordUp.Click
		UpKeyword()
	End Sub

	Private Sub MenuKeywordDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKeywordDown.Click
		DownKeyword()
	End Sub

End Class
