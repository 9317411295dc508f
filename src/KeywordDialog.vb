''' <summary>
''' Edits one Keyword through this form. On load, the assigned keyword, or a new one if none was
''' set, is copied into the controls by SetKeyword. OK rejects an empty normal-word box, then builds
''' a fresh Keyword from the controls with GetKeyword and stores it back through the property. So
''' the caller should read Keyword only after DialogResult.OK. The color and sound check boxes
''' decide which of their dependent controls are enabled, and each color swatch label's BackColor
''' holds the chosen color itself.
''' </summary>
Public Class KeywordDialog
    Dim _Keyword As Keyword
    ''' <summary>
    ''' Matches runs of ASCII spaces and ideographic (full-width) spaces, so mixed separators
    ''' collapse to one ASCII space before splitting.
    ''' </summary>
    Private Shared spaceRegex As New System.Text.RegularExpressions.Regex("[ 　]+", _
                System.Text.RegularExpressions.RegexOptions.Compiled)
    ''' <summary>
    ''' The same two separators, used for Trim and Split in GetKeyword.
    ''' </summary>
    Private Shared whiteSpaces As Char() = New Char() {" "c, "　"c}

    Public Property Keyword() As Keyword
        Get
            Return _Keyword
        End Get
        Set(ByVal value As Keyword)
            ' Stores the result of value.Clone rather than the object passed in, so value must not
            ' be Nothing.
            _Keyword = CType(value.Clone, Keyword)
        End Set
    End Property


    Private Sub KeywordDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without an assigned keyword, SetKeyword would have nothing to read, so a default one is
        ' used.
        If Me.Keyword Is Nothing Then
            Me.Keyword = New Keyword
        End If
        SetKeyword()
        ' Called explicitly because setting a check box in SetKeyword raises CheckedChanged only
        ' when its state actually changes.
        SetEnableColorOption(Me.Keyword.UseOwnColor)
        SetEnableSoundOption(Me.Keyword.UseOwnSound)
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Only the normal words are required. Text that is only whitespace counts as empty.
        If TextKeys.Text.Trim.Equals(String.Empty) Then
            MsgBox("通常ワードは必須です", MsgBoxStyle.Critical, "エラー")
            Return
        End If
        Me.Keyword = GetKeyword()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SetKeyword()
        With Me.Keyword
            If .Keys.Count <> 0 Then
                ' Joined with single ASCII spaces, the separator GetKeyword splits on.
                TextKeys.Text = Join(.Keys.ToArray, " ")
            End If

            If .AndKeys.Count <> 0 Then
                TextAndKeys.Text = Join(.AndKeys.ToArray, " ")
            End If

            If .NotKeys.Count <> 0 Then
                TextNotKeys.Text = Join(.NotKeys.ToArray, " ")
            End If

            CheckUseColor.Checked = .UseOwnColor
            ' Comparing with Nothing tests for the default Color. An unset color shows as an
            ' unchecked box with a white swatch.
            If .ForeColor = Nothing Then
                CheckForeColor.Checked = False
                LabelColorBoxFore.BackColor = Color.White
            Else
                CheckForeColor.Checked = True
                LabelColorBoxFore.BackColor = .ForeColor
            End If

            If .BackColor = Nothing Then
                CheckBackColor.Checked = False
                LabelColorBoxBack.BackColor = Color.White
            Else
                CheckBackColor.Checked = True
                LabelColorBoxBack.BackColor = .BackColor
            End If

            CheckUseSound.Checked = .UseOwnSound
            TextSound.Text = .SoundFileName

            CheckIgnoreCase.Checked = .IgnoreCase
            CheckIgnoreKanaType.Checked = .IgnoreKanaType
            CheckIgnoreWidth.Checked = .IgnoreWidth
        End With
    End Sub

    Private Function GetKeyword() As Keyword
        Dim k As New Keyword

        If Not TextKeys.Text.Equals(String.Empty) Then
            k.Keys.AddRange(spaceRegex.Replace(TextKeys.Text, " ").Trim(whiteSpaces).Split(whiteSpaces))
        End If
        If Not TextAndKeys.Text.Equals(String.Empty) Then
            k.AndKeys.AddRange(spaceRegex.Replace(TextAndKeys.Text, " ").Trim(whiteSpaces).Split(whiteSpaces))
        End If
        If Not TextNotKeys.Text.Equals(String.Empty) Then
            k.NotKeys.AddRange(spaceRegex.Replace(TextNotKeys.Text, " ").Trim(whiteSpaces).Split(whiteSpaces))
        End If

        k.UseOwnColor = CheckUseColor.Checked
        ' An unchecked box stores Nothing, which SetKeyword reads back as unchecked.
        k.ForeColor = If(CheckForeColor.Checked, LabelColorBoxFore.BackColor, Nothing)
        k.BackColor = If(CheckBackColor.Checked, LabelColorBoxBack.BackColor, Nothing)

        k.UseOwnSound = CheckUseSound.Checked
        k.SoundFileName = TextSound.Text

        k.IgnoreCase = CheckIgnoreCase.Checked
        k.IgnoreKanaType = CheckIgnoreKanaType.Checked
        k.IgnoreWidth = CheckIgnoreWidth.Checked

        Return k
    End Function

    Private Sub CheckUseColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUseColor.CheckedChanged
        SetEnableColorOption(CheckUseColor.Checked)
    End Sub

    Private Sub CheckUseSound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUseSound.CheckedChanged
        SetEnableSoundOption(CheckUseSound.Checked)
    End Sub

    Private Sub SetEnableColorOption(ByVal b As Boolean)
        CheckForeColor.Enabled = b
        CheckBackColor.Enabled = b
        ' A swatch is clickable only when color is enabled overall and its own box is checked.
        LabelColorBoxFore.Enabled = b And CheckForeColor.Checked
        LabelColorBoxBack.Enabled = b And CheckBackColor.Checked
    End Sub

    Private Sub SetEnableSoundOption(ByVal b As Boolean)
        ButtonSelectSound.Enabled = b
        ButtonPlaySound.Enabled = b
    End Sub

    Private Sub CheckForeColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForeColor.CheckedChanged
        ' Ignores CheckUseColor, but that is harmless: these boxes are disabled whenever color is
        ' off.
        LabelColorBoxFore.Enabled = CheckForeColor.Checked
    End Sub

    Private Sub CheckBackColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBackColor.CheckedChanged
        LabelColorBoxBack.Enabled = CheckBackColor.Checked
    End Sub

    Private Sub LabelColorBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelColorBoxBack.Click, LabelColorBoxFore.Click
        ' The sender is one of the two swatch labels. Its current color seeds the picker.
        Dim lbl As Label = CType(sender, Label)
        Dim col As Color = lbl.BackColor

        Using ColorDialog1 As New ColorDialog
            ColorDialog1.Color = col
            ColorDialog1.AnyColor = True
            ColorDialog1.AllowFullOpen = True
            ' The first custom slot holds the current color as a Win32 BGR value. The rest are
            ' filled with white.
            ColorDialog1.CustomColors = New Integer() {ColorTranslator.ToWin32(col), &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFFFFFF}
            ' Any result other than Cancel applies the picked color to the swatch that was
            ' clicked.
            If ColorDialog1.ShowDialog <> DialogResult.Cancel Then
                If lbl Is LabelColorBoxBack Then
                    LabelColorBoxBack.BackColor = ColorDialog1.Color
                ElseIf lbl Is LabelColorBoxFore Then
                    LabelColorBoxFore.BackColor = ColorDialog1.Color
                End If
            End If
        End Using
    End Sub

    Private Sub ButtonPlaySound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlaySound.Click
        If Not TextSound.Text.Equals(String.Empty) Then
            ' Plays the path exactly as typed, and does nothing when the box is empty.
            My.Computer.Audio.Play(TextSound.Text)
        End If
    End Sub

    Private Sub ButtonSelectSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectSound.Click
        Using dlg As New OpenFileDialog
            ' Limits selection to .wav files, the format Audio.Play handles.
            dlg.Filter = "*.wav|*.wav"
            If dlg.ShowDialog = DialogResult.OK Then
                TextSound.Text = dlg.FileName
            End If
        End Using
    End Sub
End Class
