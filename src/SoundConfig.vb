''' <summary>
''' Sounds on new lines: per channel, for friends, for keywords and for own lines. An empty file
''' name plays the system beep.
''' </summary>
Public Class SoundConfig
    Implements ICloneable

    Public isPlayableA As Boolean = False
    Public isPlayableF As Boolean = False
    Public isPlayableG As Boolean = False
    Public isPlayableQ As Boolean = False
    Public isPlayableP As Boolean = True
    Public isPlayableC As Boolean = False
    Public isPlayableH As Boolean = False

    Public isPlayableMe As Boolean = False
    Public isPlayableFriend As Boolean = True
    Public isPlayableKeyword As Boolean = True
    Public isPlayableFriendA As Boolean = False
    Public isPlayableFriendF As Boolean = True
    Public isPlayableFriendG As Boolean = True
    Public isPlayableFriendQ As Boolean = False
    Public isPlayableFriendP As Boolean = True
    Public isPlayableFriendC As Boolean = True
    Public isPlayableFriendH As Boolean = False

    Public SoundFileNameA As String = ""
    Public SoundFileNameF As String = ""
    Public SoundFileNameG As String = ""
    Public SoundFileNameQ As String = ""
    Public SoundFileNameP As String = ""
    Public SoundFileNameC As String = ""
    Public SoundFileNameH As String = ""
    Public SoundFileNameFriend As String = ""
    Public SoundFileNameKeyword As String = ""

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property isPlayables() As Boolean()
        Get
            ' The same slot order as BouyomiConfig.IsTalks: A, F, G, Q, P, C, H, then a slot that
            ' is always False.
            Return New Boolean() {isPlayableA, isPlayableF, isPlayableG, isPlayableQ, isPlayableP, isPlayableC, isPlayableH, False}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property isPlayableFriends() As Boolean()
        Get
            Return New Boolean() {isPlayableFriendA, isPlayableFriendF, isPlayableFriendG, isPlayableFriendQ, isPlayableFriendP, isPlayableFriendC, isPlayableFriendH, False}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property SoundFileNames() As String()
        Get
            Return New String() {SoundFileNameA, SoundFileNameF, SoundFileNameG, SoundFileNameQ, SoundFileNameP, SoundFileNameC, SoundFileNameH, ""}
        End Get
    End Property

    ''' <summary>
    ''' Every field is a Boolean or a String, so a shallow copy shares nothing that changes.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
