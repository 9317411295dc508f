''' <summary>
''' Edits one pairing of a Character with its TalkTaskParameter. The caller sets KeyValuePair before
''' showing the dialog, and the Shown handler loads that pair into the controls. OK builds a new
''' pair from the controls, stores it back and closes with DialogResult OK. Voice type, volume,
''' speed and tone each have a default checkbox, which maps to VoiceType.Default or -1 in both
''' directions. The caller may replace ValidateDuplicate to reject a character. A BouyomiChanClient
''' created on Shown and disposed on FormClosing lets the test button speak with the unsaved
''' settings.
''' </summary>
Public Class TalkTaskParameterDialog

    Public Delegate Function ValidateCharacter(ByVal c As Character) As Boolean

    ''' <summary>
    ''' OK calls this with the character built from the text boxes. False shows an
    ''' already-registered message and keeps the dialog open. The default accepts every character.
    ''' </summary>
    Public ValidateDuplicate As ValidateCharacter = Function(c) True

    Private _KeyValuePair As KeyValuePair(Of Character, TalkTaskParameter)
    Public Property KeyValuePair() As KeyValuePair(Of Character, TalkTaskParameter)
        Set(ByVal value As KeyValuePair(Of Character, TalkTaskParameter))
            ' Stores the Clone results of both key and value rather than the objects passed in, so
            ' value.Key and value.Value must not be Nothing.
            _KeyValuePair = New KeyValuePair(Of Character, TalkTaskParameter)(DirectCast(value.Key.Clone, Character), DirectCast(value.Value.Clone, TalkTaskParameter))
        End Set
        Get
            Return _KeyValuePair
        End Get
    End Property

    ''' <summary>
    ''' Stays Nothing until Shown runs, which is why FormClosing checks it before disposing.
    ''' </summary>
    Dim TestBouyomi As FNF.Utility.BouyomiChanClient = Nothing

    Private Sub TalkTaskParameterDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        TestBouyomi = New FNF.Utility.BouyomiChanClient

        Dim pair As KeyValuePair(Of Character, TalkTaskParameter)
        ' This is the pair the caller assigned before showing the form.
        pair = Me.KeyValuePair

        Dim types As New ArrayList
        For Each n As FNF.Utility.VoiceType In [Enum].GetValues(GetType(FNF.Utility.VoiceType))
            ' Default is left out because the checkbox represents it, so the combo box's
            ' SelectedValue is never VoiceType.Default.
            If n <> FNF.Utility.VoiceType.Default Then
                types.Add(New KeyValuePair(Of String, FNF.Utility.VoiceType)( _
                  n.ToName, n))
            End If
        Next

        Me.ComboBoxType.DisplayMember = "Key"
        Me.ComboBoxType.ValueMember = "Value"
        ' DisplayMember and ValueMember are set before binding, so items show their names and
        ' SelectedValue yields the VoiceType.
        Me.ComboBoxType.DataSource = types

        Me.TextName.Text = pair.Key.Name
        Me.TextId.Text = pair.Key.ID

        If pair.Value.vType = FNF.Utility.VoiceType.Default Then
            Me.CheckDefaultType.Checked = True
        Else
            Me.CheckDefaultType.Checked = False
            Me.ComboBoxType.SelectedValue = pair.Value.vType
        End If

        ' A value of -1 means use the default. The trackbar then keeps its designer value, and any
        ' other value must lie within the trackbar's Minimum..Maximum or the assignment throws.
        If pair.Value.iVolume = -1 Then
            Me.CheckDefaultVolume.Checked = True
        Else
            Me.CheckDefaultVolume.Checked = False
            Me.TrackBarVolume.Value = pair.Value.iVolume
        End If

        If pair.Value.iSpeed = -1 Then
            Me.CheckDefaultSpeed.Checked = True
        Else
            Me.CheckDefaultSpeed.Checked = False
            Me.TrackBarSpeed.Value = pair.Value.iSpeed
        End If

        If pair.Value.iTone = -1 Then
            Me.CheckDefaultTone.Checked = True
        Else
            Me.CheckDefaultTone.Checked = False
            Me.TrackBarTone.Value = pair.Value.iTone
        End If

        ' Assigning TrackBar.Value in code does not raise Scroll, so the handler is called
        ' directly to fill the value labels.
        Me.TrackBar_Scroll(Me.TrackBarVolume, New EventArgs)
        Me.TrackBar_Scroll(Me.TrackBarSpeed, New EventArgs)
        Me.TrackBar_Scroll(Me.TrackBarTone, New EventArgs)

    End Sub

    Private Sub TalkTaskParameterDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not TestBouyomi Is Nothing Then TestBouyomi.Dispose()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        Dim c As New Character(Me.TextId.Text, Me.TextName.Text)
        Dim p As TalkTaskParameter = Me.CreateTalkTaskParameterFromForm

        If TextName.Text.IsEmpty() AndAlso TextId.Text.IsEmpty() Then
            MsgBox("名前かIDのどちらかは必須です")
            Return
        End If

        If Me.ValidateDuplicate(c) = False Then
            ' The ID is added in parentheses only when it is non-empty. For example, name A with
            ' ID 1 gives "A(1)", and name A with no ID gives just "A".
            MsgBox(String.Format("{0}{1}は登録済みです", c.Name, If(c.ID.IsEmpty(), "", "(" & c.ID & ")")))
            Return
        End If

        ' This goes through the property setter, so the stored pair holds clones of c and p.
        Me.KeyValuePair = New KeyValuePair(Of Character, TalkTaskParameter)(c, p)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      TrackBarSpeed.Scroll, TrackBarTone.Scroll, TrackBarVolume.Scroll

        ' Any sender other than the three trackbars reaches the Else branch and throws
        ' ArgumentException.
        Dim t As TrackBar = DirectCast(sender, TrackBar)
        Dim l As Label = Nothing

        If t Is Me.TrackBarSpeed Then
            l = Me.LabelSpeedValue
        ElseIf t Is Me.TrackBarTone Then
            l = Me.LabelToneValue
        ElseIf t Is Me.TrackBarVolume Then
            l = Me.LabelVolumeValue
        Else
            Throw New ArgumentException
        End If

        l.Text = t.Value

    End Sub


    Private Sub ButtonBouyomiTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBouyomiTest.Click

        Try
            ' Nothing is sent while the client reports Pause. Any exception, including a failed
            ' connection, produces the same not-connected message.
            If Not Me.TestBouyomi.Pause Then
                Me.TestBouyomi.AddTalkTask("棒読みちゃん設定のテスト", Me.CreateTalkTaskParameterFromForm)
            End If
        Catch ex As Exception
            MsgBox("棒読みちゃんに接続できていません", MsgBoxStyle.Exclamation, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Reverses the loading done in Shown: a checked default box gives VoiceType.Default or -1, and
    ''' otherwise the control's value is used.
    ''' </summary>
    Private Function CreateTalkTaskParameterFromForm() As TalkTaskParameter
        Dim p As New TalkTaskParameter

        If Me.CheckDefaultType.Checked Then
            p.vType = FNF.Utility.VoiceType.Default
        Else
            p.vType = CType(Me.ComboBoxType.SelectedValue, FNF.Utility.VoiceType)
        End If

        If Me.CheckDefaultSpeed.Checked Then
            p.iSpeed = -1
        Else
            p.iSpeed = Me.TrackBarSpeed.Value
        End If

        If Me.CheckDefaultTone.Checked Then
            p.iTone = -1
        Else
            p.iTone = Me.TrackBarTone.Value
        End If

        If Me.CheckDefaultVolume.Checked Then
            p.iVolume = -1
        Else
            p.iVolume = Me.TrackBarVolume.Value
        End If

        Return p

    End Function

End Class
