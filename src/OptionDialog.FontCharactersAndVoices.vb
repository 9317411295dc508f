' Handles the options dialog's font setting, three character lists and a list pairing a character
' with voice parameters. Add, edit and remove actions from buttons and context menus are routed by
' sender to shared helpers. Each helper opens a modal dialog and copies the result into a
' ListViewItem whose Tag keeps the underlying object for later edits. Selection changes enable or
' disable the matching edit and remove controls. For the keyword list, the mouse-down handler
' records state that the ItemCheck and DoubleClick handlers depend on.
Option Explicit On

Partial Public Class OptionDialog
	Inherits Form

	''' <summary>
	''' Runs before ItemCheck and DoubleClick. It stores the button for the DoubleClick handler and
	''' sets _DoubleClick only for a left double click, so any other click clears the flag.
	''' </summary>
	Private Sub ListKeyword_MouseDown(sender As Object, e As MouseEventArgs) Handles ListKeyword.MouseDown
		_MouseButton = e.Button
		If e.Button = MouseButtons.Left AndAlso e.Clicks = 2 Then
			_DoubleClick = True
		Else
			_DoubleClick = False
		End If
	End Sub

	''' <summary>
	''' A double click also toggles the check box. While _DoubleClick is set, the requested state is
	''' inverted, which keeps the current state: an unchecked item asked to become Checked stays
	''' Unchecked.
	''' </summary>
	Private Sub ListKeyword_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListKeyword.ItemCheck
		If _DoubleClick Then
			e.NewValue = If(e.NewValue = CheckState.Checked, CheckState.Unchecked, CheckState.Checked)
		End If
	End Sub

	''' <summary>
	''' Clears the flag first so later single-click check changes are not reverted. Only a
	''' left-button double click opens the keyword editor.
	''' </summary>
	Private Sub ListKeyword_DoubleClick(sender As Object, e As EventArgs) Handles ListKeyword.DoubleClick
		_DoubleClick = False
		If _MouseButton <> MouseButtons.Left Then Return

		EditKeyword()
	End Sub

	Private Sub ButtonFontSelect_Click(sender As Object, e As EventArgs) Handles ButtonFontSelect.Click
		' A copy of the current face and size, compared below against the rounded choice.
		Dim before As New Font(LabelFont.Font.Name, LabelFont.Font.Size)
		Using fd As New FontDialog
			fd.Font = LabelFont.Font
			fd.FixedPitchOnly = Me.CheckFixedPitchOnly.Checked
			fd.AllowVerticalFonts = False
			fd.ShowEffects = False
			fd.AllowScriptChange = False
			fd.FontMustExist = True

			If fd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return

			Dim FontName = fd.Font.Name
			' The size is rounded to whole points, with midpoints going away from zero: 10.5
			' becomes 11 and 10.4 becomes 10. The label font and its text both use this integer.
			Dim FontSize As Integer = CInt(Math.Round(fd.Font.Size, 0, MidpointRounding.AwayFromZero))
			' Choosing the same face and rounded size leaves _FontChanged and the label untouched.
			If before.Name.Equals(FontName) AndAlso before.Size = FontSize Then Return

			' Set only when the face or size differs. This handler never resets it, even if a
			' later choice restores the earlier font.
			_FontChanged = True
			LabelFont.Font = New Font(FontName, FontSize)
			' Label text has the form "Name,Sizept"; for example, a 12-point choice shows the face
			' name followed by ",12pt".
			LabelFont.Text = String.Format("{0},{1}pt", FontName, FontSize)
		End Using
	End Sub

	Private Sub ButtonFontReset_Click(sender As Object, e As EventArgs) Handles ButtonFontReset.Click
		Dim BeforeFont As New Font(LabelFont.Font.Name, LabelFont.Font.Size)
		' The reset target is a fixed face at 9 points. If the label already shows it, the handler
		' returns before touching the flag.
		Dim AfterFont As New Font("ＭＳ ゴシック", 9)

		If BeforeFont.Name.Equals(AfterFont.Name) AndAlso BeforeFont.Size = AfterFont.Size Then Return

		_FontChanged = True
		LabelFont.Font = AfterFont
		LabelFont.Text = String.Format("{0},{1}pt", LabelFont.Font.Name, LabelFont.Font.Size)
	End Sub

	''' <summary>
	''' Shared by the three character lists. It adds a row with the name and then the ID column, and
	''' keeps the Character in Tag for EditCharacter to read back. Cancelling leaves the list
	''' unchanged, and no duplicate check is made here.
	''' </summary>
	Private Sub AddCharacter(lv As ListView)
		Using d As New CharacterDialog
			If d.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return

			Dim r = d.Character
			Dim item As New ListViewItem(r.Name)
			item.SubItems.Add(r.ID)

			item.Tag = r

			lv.Items.Add(item)
		End Using
	End Sub

	Private Sub EditCharacter(lv As ListView)
		' Does nothing without a selection. Only the first selected row is edited.
		If lv.SelectedItems.Count <= 0 Then Return

		Dim index = lv.SelectedItems(0).Index
		Dim item As ListViewItem = lv.Items(index)
		Dim old = DirectCast(item.Tag, Character)

		Using d As New CharacterDialog
			d.Character = old

			If d.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
			' A result equal to the original leaves the row alone. SubItems(1) is the ID column
			' that AddCharacter created.
			If old.Equals(d.Character) Then Return

			item.Text = d.Character.Name
			item.SubItems(1).Text = d.Character.ID

			item.Tag = d.Character
		End Using
	End Sub

	Private Sub RemoveCharacter(lv As ListView)
		' Removes only the first selected row, without confirmation.
		If lv.SelectedItems.Count <= 0 Then Return

		Dim index = lv.SelectedItems(0).Index
		lv.Items.Remove(lv.Items(index))
	End Sub

	''' <summary>
	''' One handler serves the three character lists, and the sender picks that list's buttons and
	''' menu items. Deselection arrives with IsSelected False, which disables them. Only these three
	''' lists are wired, so one branch matches.
	''' </summary>
	Private Sub ListCharacter_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles _
	 ListMyCharacter.ItemSelectionChanged, ListFriendCharacter.ItemSelectionChanged, ListPartnerCharacter.ItemSelectionChanged
		Dim enabled = e.IsSelected

		Dim editbutton As Button = Nothing
		Dim removebutton As Button = Nothing
		Dim editmenu As ToolStripMenuItem = Nothing
		Dim removemenu As ToolStripMenuItem = Nothing

		If sender Is ListMyCharacter Then
			editbutton = ButtonMyCharacterEdit
			removebutton = ButtonMyCharacterRemove

			editmenu = MenuMyCharacterEdit
			removemenu = MenuMyCharacterRemove
		ElseIf sender Is ListFriendCharacter Then
			editbutton = ButtonFriendCharacterEdit
			removebutton = ButtonFriendCharacterRemove

			editmenu = MenuFriendCharacterEdit
			removemenu = MenuFriendCharacterRemove
		ElseIf sender Is ListPartnerCharacter Then
			editbutton = ButtonPartnerCharacterEdit
			removebutton = ButtonPartnerCharacterRemove

			editmenu = MenuPartnerCharacterEdit
			removemenu = MenuPartnerCharacterRemove
		End If

		editbutton.Enabled = enabled
		removebutton.Enabled = enabled
		editmenu.Enabled = enabled
		removemenu.Enabled = enabled
	End Sub

	''' <summary>
	''' A left double click opens the editor for the currently selected row of whichever list was
	''' clicked.
	''' </summary>
	Private Sub ListCharacter_MouseDown(sender As Object, e As MouseEventArgs) Handles ListMyCharacter.MouseDown, ListFriendCharacter.MouseDown, ListPartnerCharacter.MouseDown
		If e.Button <> Windows.Forms.MouseButtons.Left Then Return
		If e.Clicks <> 2 Then Return

		EditCharacter(DirectCast(sender, ListView))
	End Sub

	''' <summary>
	''' Maps each add button to its list; the menu handlers below do the same for context-menu
	''' items.
	''' </summary>
	Private Sub ButtonCharacterAdd_Click(sender As Object, e As EventArgs) Handles _
	 ButtonMyCharacterAdd.Click, ButtonFriendCharacterAdd.Click, ButtonPartnerCharacterAdd.Click
		If sender Is ButtonMyCharacterAdd Then
			AddCharacter(ListMyCharacter)
		ElseIf sender Is ButtonFriendCharacterAdd Then
			AddCharacter(ListFriendCharacter)
		ElseIf sender Is ButtonPartnerCharacterAdd Then
			AddCharacter(ListPartnerCharacter)
		End If
	End Sub

	Private Sub ButtonCharacterEdit_Click(sender As Object, e As EventArgs) Handles _
	 ButtonMyCharacterEdit.Click, ButtonFriendCharacterEdit.Click, ButtonPartnerCharacterEdit.Click
		If sender Is ButtonMyCharacterEdit Then
			EditCharacter(ListMyCharacter)
		ElseIf sender Is ButtonFriendCharacterEdit Then
			EditCharacter(ListFriendCharacter)
		ElseIf sender Is ButtonPartnerCharacterEdit Then
			EditCharacter(ListPartnerCharacter)
		End If
	End Sub

	Private Sub ButtonCharacterRemove_Click(sender As Object, e As EventArgs) Handles _
	 ButtonMyCharacterRemove.Click, ButtonFriendCharacterRemove.Click, ButtonPartnerCharacterRemove.Click
		If sender Is ButtonMyCharacterRemove Then
			RemoveCharacter(ListMyCharacter)
		ElseIf sender Is ButtonFriendCharacterRemove Then
			RemoveCharacter(ListFriendCharacter)
		ElseIf sender Is ButtonPartnerCharacterRemove Then
			RemoveCharacter(ListPartnerCharacter)
		End If
	End Sub

	Private Sub MenuCharacterEdit_Click(sender As Object, e As EventArgs) Handles MenuMyCharacterEdit.Click, MenuFriendCharacterEdit.Click, MenuPartnerCharacterEdit.Click
		If sender Is MenuMyCharacterEdit Then
			EditCharacter(ListMyCharacter)
		ElseIf sender Is MenuFriendCharacterEdit Then
			EditCharacter(ListFriendCharacter)
		ElseIf sender Is MenuPartnerCharacterEdit Then
			EditCharacter(ListPartnerCharacter)
		End If
	End Sub

	Private Sub MenuCharacterRemove_Click(sender As Object, e As EventArgs) Handles MenuMyCharacterRemove.Click, MenuFriendCharacterRemove.Click, MenuPartnerCharacterRemove.Click
		If sender Is MenuMyCharacterRemove Then
			RemoveCharacter(ListMyCharacter)
		ElseIf sender Is MenuFriendCharacterRemove Then
			RemoveCharacter(ListFriendCharacter)
		ElseIf sender Is MenuPartnerCharacterRemove Then
			RemoveCharacter(ListPartnerCharacter)
		End If
	End Sub

	Private Sub MenuCharacterAdd_Click(sender As Object, e As EventArgs) Handles MenuMyCharacterAdd.Click, MenuFriendCharacterAdd.Click, MenuPartnerCharacterAdd.Click
		If sender Is MenuMyCharacterAdd Then
			AddCharacter(ListMyCharacter)
		ElseIf sender Is MenuFriendCharacterAdd Then
			AddCharacter(ListFriendCharacter)
		ElseIf sender Is MenuPartnerCharacterAdd Then
			AddCharacter(ListPartnerCharacter)
		End If
	End Sub

	''' <summary>
	''' Returns False when c nearly equals the Character key of any other row in the talk list. The
	''' ignore row is skipped so an edited entry doesn't match itself; with Nothing, every row is
	''' checked. An empty list yields True.
	''' </summary>
	Private Function ValidateDuplicateCharacter(c As Character, ignore As ListViewItem) As Boolean
		For Each item As ListViewItem In ListTalkTaskParameter.Items
			If item Is ignore Then Continue For

			If c.NearlyEquals(DirectCast(item.Tag, KeyValuePair(Of Character, TalkTaskParameter)).Key) Then
				Return False
			End If
		Next

		Return True
	End Function

	''' <summary>
	''' Builds a closure that captures li, so the dialog can test candidates against every row
	''' except that one.
	''' </summary>
	Private Function GetValidator(li As ListViewItem) As TalkTaskParameterDialog.ValidateCharacter
		Return Function(c As Character) ValidateDuplicateCharacter(c, li)
	End Function

	Private Sub AddTalkTaskParameter()
		Using d As New TalkTaskParameterDialog
			' A new entry starts from a fresh Character and TalkTaskParameter. The validator gets
			' Nothing, so every existing row counts when checking duplicates.
			d.KeyValuePair = New KeyValuePair(Of Character, TalkTaskParameter)(New Character(), New TalkTaskParameter)
			d.ValidateDuplicate = GetValidator(Nothing)
			If d.ShowDialog(Me) <> DialogResult.OK Then Return
			With d.KeyValuePair
				Dim character As Character = .Key
				Dim param As TalkTaskParameter = .Value

				' Six columns in order: name, ID, voice type name, volume, speed and tone.
				' EditTalkTaskParameter rewrites them by these same indexes, so the order must
				' match.
				Dim item As New ListViewItem(character.Name)
				item.SubItems.Add(character.ID)
				item.SubItems.Add(param.vType.ToName)
				item.SubItems.Add(IfDefault(param.iVolume))
				item.SubItems.Add(IfDefault(param.iSpeed))
				item.SubItems.Add(IfDefault(param.iTone))

				' Tag holds the whole pair; ValidateDuplicateCharacter and EditTalkTaskParameter
				' cast it back to KeyValuePair.
				item.Tag = d.KeyValuePair
				ListTalkTaskParameter.Items.Add(item)
			End With
		End Using
	End Sub

	Private Sub EditTalkTaskParameter()
		If ListTalkTaskParameter.SelectedItems.Count <= 0 Then Return

		Dim index = ListTalkTaskParameter.SelectedItems(0).Index
		Dim item As ListViewItem = ListTalkTaskParameter.Items(index)
		Dim old As KeyValuePair(Of Character, TalkTaskParameter) = CType(item.Tag, KeyValuePair(Of Character, TalkTaskParameter))

		Using d As New TalkTaskParameterDialog
			d.KeyValuePair = old
			' Passing this row makes the duplicate check skip it.
			d.ValidateDuplicate = GetValidator(item)
			If d.ShowDialog(Me) <> DialogResult.OK Then Return
			' KeyValuePair equality compares both the key and the value. An unchanged result
			' leaves the row as it is.
			If old.Equals(d.KeyValuePair) Then Return

			With d.KeyValuePair
				Dim character As Character = .Key
				Dim param As TalkTaskParameter = .Value

				item.Text = character.Name
				item.SubItems(1).Text = character.ID
				item.SubItems(2).Text = param.vType.ToName
				item.SubItems(3).Text = IfDefault(param.iVolume)
				item.SubItems(4).Text = IfDefault(param.iSpeed)
				item.SubItems(5).Text = IfDefault(param.iTone)

				item.Tag = d.KeyValuePair
			End With
		End Using
	End Sub

	Private Sub RemoveTalkTaskParameter()
		If ListTalkTaskParameter.SelectedItems.Count <= 0 Then Return

		Dim index = ListTalkTaskParameter.SelectedItems(0).Index
		ListTalkTaskParameter.Items.Remove(ListTalkTaskParameter.Items(index))
	End Sub

	''' <summary>
	''' Only one list is involved, so the controls are fixed rather than chosen by sender.
	''' </summary>
	Private Sub ListTalkTaskParameter_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListTalkTaskParameter.ItemSelectionChanged
		Dim enabled = e.IsSelected

		Dim editbutton As Button = Nothing
		Dim removebutton As Button = Nothing
		Dim editmenu As ToolStripMenuItem = Nothing
		Dim removemenu As ToolStripMenuItem = Nothing

		editbutton = Me.ButtonTalkTaskParameterEdit
		removebutton = Me.ButtonTalkTaskParameterRemove

		editmenu = MenuTalkTaskParameterEdit
		removemenu = MenuTalkTaskParameterRemove

		editbutton.Enabled = enabled
		removebutton.Enabled = enabled
		editmenu.Enabled = enabled
		removemenu.Enabled = enabled
	End Sub

	Private Sub ListTalkTaskParameter_MouseDown(sender As Object, e As MouseEventArgs) Handles ListTalkTaskParameter.MouseDown
		If e.Button <> Windows.Forms.MouseButtons.Left Then Return
		If e.Clicks <> 2 Then Return

		EditTalkTaskParameter()
	End Sub

	''' <summary>
	''' A value of -1 shows a fixed default label; any other value shows as its number, so 50
	''' becomes "50".
	''' </summary>
	Private Function IfDefault(x As Integer) As String
		Return If(x = -1, "デフォルト", x.ToString())
	End Function

	''' <summary>
	''' The remaining button and menu handlers delegate directly to the add, edit and remove
	''' helpers.
	''' </summary>
	Private Sub ButtonTalkTaskParameterAdd_Click(sender As Object, e As EventArgs) Handles ButtonTalkTaskParameterAdd.Click
		AddTalkTaskParameter()
	End Sub

	Private Sub ButtonTalkTaskParameterEdit_Click(sender As Object, e As EventArgs) Handles ButtonTalkTaskParameterEdit.Click
		EditTalkTaskParameter()
	End Sub

	Private Sub ButtonTalkTaskParameterRemove_Click(sender As Object, e As EventArgs) Handles ButtonTalkTaskParameterRemove.Click
		RemoveTalkTaskParameter()
	End Sub

	Private Sub MenuTalkTaskParameterEdit_Click(sender As Object, e As EventArgs) Handles MenuTalkTaskParameterEdit.Click
		EditTalkTaskParameter()
	End Sub

	Private Sub MenuTalkTaskParameterRemove_Click(sender As Object, e As EventArgs) Handles MenuTalkTaskParameterRemove.Click
		RemoveTalkTaskParameter()
	End Sub

	Private Sub MenuTalkTaskParameterAdd_Click(sender As Object, e As EventArgs) Handles MenuTalkTaskParameterAdd.Click
		AddTalkTaskParameter()
	End Sub
End Class
