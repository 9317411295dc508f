''' <summary>
''' Extension methods for the speech client. One unpacks a TalkTaskParameter into speed, tone,
''' volume and voice type and passes them to BouyomiChanClient.AddTalkTask. The other maps each
''' VoiceType to a fixed Japanese display label.
''' </summary>
Module BouyomiChanClientExtenstions
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub AddTalkTask(ByVal bcc As BouyomiChanClient, sTalkText As String, tParameter As TalkTaskParameter)
        ' Arguments are passed positionally in the order speed, tone, volume, voice type, so the
        ' parameter fields must line up with that overload.
        bcc.AddTalkTask(sTalkText, tParameter.iSpeed, tParameter.iTone, tParameter.iVolume, tParameter.vType)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToName(ByVal vt As VoiceType) As String
        Dim name As String = String.Empty
        Select Case vt
            Case VoiceType.Default : name = "デフォルト"
            Case VoiceType.Female1 : name = "女性１"
            Case VoiceType.Female2 : name = "女性２"
            Case VoiceType.Male1 : name = "男性１"
            Case VoiceType.Male2 : name = "男性２"
            Case VoiceType.Imd1 : name = "中性"
            Case VoiceType.Robot1 : name = "ロボット"
            Case VoiceType.Machine1 : name = "機械１"
            Case VoiceType.Machine2 : name = "機械２"
            ' Any VoiceType value not listed above, such as an integer cast to the enum, throws
            ' rather than returning the empty initial name.
            Case Else : Throw New ArgumentOutOfRangeException()
        End Select

        Return name
    End Function
End Module
