''' <summary>
''' Holds speech-related settings as public fields with defaults, meant for XML serialization; the
''' two array properties are marked XmlIgnore, so only the individual flags are stored. IsTalks and
''' IsTalkFriends repack the per-letter flags into eight-element arrays in the fixed order A, F, G,
''' Q, P, C, H. The last slot of each array is always False, so callers can index by position. Clone
''' copies every field and then gives the copy its own VoiceDictionary, so the two instances can be
''' changed separately.
''' </summary>
Public Class BouyomiConfig
    Implements ICloneable

    Public SkipTalkByTaskCount As Boolean = True
    Public TaskCount As Integer = 15
    Public TalkMessageWhenSkipTalk As Boolean = True
    Public SkipMessage As String = "長いので省略"

    Public IsTalkA As Boolean = False
    Public IsTalkF As Boolean = True
    Public IsTalkG As Boolean = False
    Public IsTalkQ As Boolean = True
    Public IsTalkP As Boolean = False
    Public IsTalkC As Boolean = False
    Public IsTalkH As Boolean = False


    Public IsTalkWithName As Boolean = False

    Public IsTalkFriend As Boolean = True
    Public IsTalkKeyword As Boolean = True
    Public IsTalkFriendA As Boolean = True
    Public IsTalkFriendF As Boolean = True
    Public IsTalkFriendG As Boolean = True
    Public IsTalkFriendQ As Boolean = True
    Public IsTalkFriendP As Boolean = True
    Public IsTalkFriendC As Boolean = True
    Public IsTalkFriendH As Boolean = True

    Public UseTalkTaskParameter As Boolean = False
    Public AutoDetermineTalkTaskParameter As Boolean = False
    Public VoiceDictionary As New SerializableDictionary(Of Character, TalkTaskParameter)(New CharacterComparer)

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsTalks() As Boolean()
        Get
            ' Position is what callers rely on: IsTalks(3) is IsTalkQ, and IsTalks(7) is always
            ' False whatever the settings.
            Return New Boolean() {IsTalkA, _
                                    IsTalkF, _
                                    IsTalkG, _
                                    IsTalkQ, _
                                    IsTalkP, _
                                    IsTalkC, _
                                    IsTalkH, _
                                    False}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsTalkFriends() As Boolean()
        Get
            Return New Boolean() {IsTalkFriendA, _
                                    IsTalkFriendF, _
                                    IsTalkFriendG, _
                                    IsTalkFriendQ, _
                                    IsTalkFriendP, _
                                    IsTalkFriendC, _
                                    IsTalkFriendH, _
                                    False}
        End Get
    End Property


    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newConfig As BouyomiConfig = CType(Me.MemberwiseClone(), BouyomiConfig)
        ' MemberwiseClone alone would leave both configs pointing at one dictionary. Building a
        ' new one from the old entries with the same Comparer gives the copy its own key set while
        ' keeping the same key matching.
        newConfig.VoiceDictionary = New SerializableDictionary(Of Character, TalkTaskParameter)(Me.VoiceDictionary, Me.VoiceDictionary.Comparer)

        Return newConfig
    End Function
End Class
