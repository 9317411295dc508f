' Partial form code that shows the options dialog, answers the caller's questions about which
' settings were edited, and wires up its buttons and check boxes. The caller uses the ShowDialog
' overload, which passes in a LogViewerConfig before the form opens, and after it closes reads
' Config and the Is*Changed flags. Each flag compares a private field against a fresh Config copy.
' The event handlers enable controls that depend on a check box, fill sound-path text boxes from a
' shared file dialog, and play those files for testing.
Imports System.Windows.Forms

Partial Public Class OptionDialog
    Inherits System.Windows.Forms.Form

    Public ReadOnly Property Config() As LogViewerConfig
        Get
            ' The config is built only on first read and then cached, so later reads reuse the
            ' same instance instead of calling RefleshConfig again.
            If _Config Is Nothing Then
                _Config = New LogViewerConfig
                RefleshConfig(_Config)
            End If
            ' The caller gets the result of Clone rather than the cached object. Each Is*Changed
            ' property below reads Config again, so each comparison clones once.
            Return _Config.Clone
        End Get
    End Property

    Public ReadOnly Property IsFontChanged() As Boolean
        Get
            Return _FontChanged
        End Get
    End Property

    Public ReadOnly Property IsColorChanged() As Boolean
        Get
            Return _ColorChanged
        End Get
    End Property

    Public ReadOnly Property IsSortTypeChanged() As Boolean
        Get
            Return _SortType <> Config.SortType
        End Get
    End Property

    Public ReadOnly Property IsOpacityChanged() As Boolean
        Get
            ' OrElse stops at the first difference, so Opacity is only compared when UseOpacity is
            ' equal. For example, if both flags are True and the opacities are 80 and 80, the
            ' result is False.
            Return Not _UseOpacity.Equals(Config.UseOpacity) OrElse _Opacity <> Config.Opacity
        End Get
    End Property

    Public ReadOnly Property IsMyCharacterChanged() As Boolean
        Get
            ' CollectionComp is negated, so this is True whenever CollectionComp reports that the
            ' two character lists differ.
            Return Not CollectionComp(_MyCharacters, Config.Character.MyCharacters)
        End Get
    End Property

    Public ReadOnly Property IsFriendCharacterChanged() As Boolean
        Get
            Return Not CollectionComp(_FriendCharacters, Config.Character.FriendCharacters)
        End Get
    End Property

    Public ReadOnly Property IsPartnerCharacterChanged() As Boolean
        Get
            Return Not CollectionComp(_PartnerCharacters, Config.Character.PartnerCharacters)
        End Get
    End Property

    Public ReadOnly Property IsKeywordsChanged() As Boolean
        Get
            Return Not CollectionComp(_Keywords, Config.Keyword.Keywords)
        End Get
    End Property

    Public ReadOnly Property IsForceUpdateConditionChanged() As Boolean
        Get
            ' Both the on/off flag and the interval count. A changed interval with the same flag
            ' still reports a change.
            Return Config.IsForceUpdate <> _IsForceUpdate OrElse Config.UpdateInterval <> _UpdateInterval
        End Get
    End Property

    ''' <summary>
    ''' This is the only flag here with a setter, so its value is whatever was last assigned rather
    ''' than a comparison against Config.
    ''' </summary>
    Public Property IsBackColorChanged() As Boolean
        Get
            Return _IsBackColorChanged
        End Get
        Set(ByVal value As Boolean)
            _IsBackColorChanged = value
        End Set
    End Property

    Public ReadOnly Property IsActivateKeyChanged() As Boolean
        Get
            ' Equals is called on the stored old key, so _OldActivateKey must be set before this
            ' is read.
            Return Not _OldActivateKey.Equals(Config.Key.ActivateKey)
        End Get
    End Property

    Public ReadOnly Property IsLogFormatChanged() As Boolean
        Get
            Return Not _OldLogFormat.Equals(Config.LogFormat)
        End Get
    End Property

    Public ReadOnly Property IsGrowlConfigChanged() As Boolean
        Get
            ' Host, password and port are each compared. Host and password use Equals on the old
            ' values, so oldHost and oldPass must be set before this is read.
            Return Not oldHost.Equals(Config.Notify.Growl.Host) OrElse _
                   Not oldPass.Equals(Config.Notify.Growl.Password) OrElse _
                   oldPort <> Config.Notify.Growl.Port
        End Get
    End Property

    Public ReadOnly Property IsDontFilterMeChanged() As Boolean
        Get
            Return _DontFilterMe <> Config.DontFilterMe
        End Get
    End Property

    Public ReadOnly Property IsDontFilterFriendChanged() As Boolean
        Get
            Return _DontFilterFriend <> Config.DontFilterFriend
        End Get
    End Property

    Public ReadOnly Property IsDontFilterKeywordChanged() As Boolean
        Get
            Return _DontFilterKeyword <> Config.DontFilterKeyword
        End Get
    End Property

    Public ReadOnly Property IsDontFilterJoinPartyChanged() As Boolean
        Get
            Return _DontFilterJoinParty <> Config.DontFilterJoinParty
        End Get
    End Property

    Public Shadows Function ShowDialog(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal Config As LogViewerConfig) As System.Windows.Forms.DialogResult
        ' SetConfig must run before MyBase.ShowDialog, because the modal call does not return
        ' until the form closes.
        SetConfig(Config)
        Return MyBase.ShowDialog(Owner)
    End Function

    ' 中止
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Setting DialogResult is what the caller's ShowDialog returns.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ' 保存
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ' 強制更新チェック
    Private Sub CheckForceUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForceUpdate.CheckedChanged
        Dim b As Boolean = CheckForceUpdate.Checked
        ' The interval box is editable only while forced update is checked.
        UpDownUpdateInterval.Enabled = b
    End Sub

    ' 不透明チェック
    Private Sub CheckUseOpacity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUseOpacity.CheckedChanged
        Dim b As Boolean = CheckUseOpacity.Checked
        UpDownOpacity.Enabled = b
    End Sub

    ' アクティブキーをホットキーとするチェック
    Private Sub CheckBoxUseHotKeyForActivate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUseHotKeyForActivate.CheckedChanged
        Dim b As Boolean = CheckBoxUseHotKeyForActivate.Checked
        ' The key text box and all three modifier boxes follow the same check box, so they are
        ' enabled and disabled together.
        TextBox1.Enabled = b
        CheckBoxShift.Enabled = b
        CheckBoxCtrl.Enabled = b
        CheckBoxAlt.Enabled = b
    End Sub

    ' 音ファイル選択
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonP.Click, ButtonQ.Click, ButtonG.Click, ButtonF.Click, ButtonA.Click, ButtonFriend.Click, ButtonKeyword.Click, ButtonC.Click, ButtonH.Click

        ' Only Cancel aborts. Any other result goes on to read FileName.
        If OpenSoundFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim ret As String = OpenSoundFileDialog.FileName

        ' The sender is matched by reference against each browse button. A sender that matches
        ' none leaves tbox as Nothing, so no text box is written.
        Dim tbox As TextBox = Nothing
        If sender Is ButtonA Then
            tbox = TextSoundA
        ElseIf sender Is ButtonF Then
            tbox = TextSoundF
        ElseIf sender Is ButtonG Then
            tbox = TextSoundG
        ElseIf sender Is ButtonQ Then
            tbox = TextSoundQ
        ElseIf sender Is ButtonP Then
            tbox = TextSoundP
        ElseIf sender Is ButtonC Then
            tbox = TextSoundC
        ElseIf sender Is ButtonH Then
            tbox = TextSoundH
        ElseIf sender Is ButtonFriend Then
            tbox = TextSoundFriend
        ElseIf sender Is ButtonKeyword Then
            tbox = TextSoundKeyword
        End If

        If tbox IsNot Nothing Then
            tbox.Text = ret
        End If

    End Sub

    ' 音声確認
    Private Sub ButtonTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTP.Click, ButtonTQ.Click, ButtonTG.Click, ButtonTF.Click, ButtonTA.Click, ButtonTKeyword.Click, ButtonTFriend.Click, ButtonTC.Click, ButtonTH.Click
        ' Each branch requires both the matching button and a non-empty path. Clicking a test
        ' button whose path is empty fails its own branch, and every later branch fails on the
        ' sender check, so nothing plays. A non-empty path is passed to My.Computer.Audio.Play as
        ' is.
        If sender Is ButtonTA AndAlso TextSoundA.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundA.Text)
        ElseIf sender Is ButtonTF AndAlso TextSoundF.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundF.Text)
        ElseIf sender Is ButtonTG AndAlso TextSoundG.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundG.Text)
        ElseIf sender Is ButtonTQ AndAlso TextSoundQ.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundQ.Text)
        ElseIf sender Is ButtonTP AndAlso TextSoundP.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundP.Text)
        ElseIf sender Is ButtonTC AndAlso TextSoundC.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundC.Text)
        ElseIf sender Is ButtonTH AndAlso TextSoundH.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundH.Text)
        ElseIf sender Is ButtonTFriend AndAlso TextSoundFriend.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundFriend.Text)
        ElseIf sender Is ButtonTKeyword AndAlso TextSoundKeyword.Text <> String.Empty Then
            My.Computer.Audio.Play(TextSoundKeyword.Text)
        End If
    End Sub

End Class
