''' <summary>
''' The voice a line is read aloud with. VoiceType.Default and -1 leave the voice, speed, tone or
''' volume to the speech program's own setting.
''' </summary>
Public Class TalkTaskParameter
    Implements ICloneable

    Public Property vType As VoiceType = VoiceType.Default
    Public Property iSpeed As Integer = -1
    Public Property iTone As Integer = -1
    Public Property iVolume As Integer = -1

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim p As TalkTaskParameter = TryCast(obj, TalkTaskParameter)
        If p Is Nothing Then Return False
        Return vType = p.vType AndAlso iSpeed = p.iSpeed AndAlso iTone = p.iTone AndAlso iVolume = p.iVolume
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return CInt(vType) Xor (iSpeed << 4) Xor (iTone << 12) Xor (iVolume << 20)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
