''' <summary>
''' Taskbar flash on new lines while the window is inactive.
''' </summary>
Public Class FlashConfig
    Implements ICloneable

    Public IsFlashWindow As Boolean = True
    ''' <summary>
    ''' The player's own line stops the flashing.
    ''' </summary>
    Public NoFlashWindowByMine As Boolean = True

    Public IsFlashWindowA As Boolean = False
    Public IsFlashWindowF As Boolean = False
    Public IsFlashWindowG As Boolean = False
    Public IsFlashWindowQ As Boolean = False
    Public IsFlashWindowP As Boolean = True
    Public IsFlashWindowC As Boolean = False
    Public IsFlashWindowH As Boolean = False

    Public IsFlashWindowFriend As Boolean = True
    Public IsFlashWindowKeyword As Boolean = True
    Public IsFlashWindowFriendA As Boolean = False
    Public IsFlashWindowFriendF As Boolean = True
    Public IsFlashWindowFriendG As Boolean = True
    Public IsFlashWindowFriendQ As Boolean = False
    Public IsFlashWindowFriendP As Boolean = True
    Public IsFlashWindowFriendC As Boolean = True
    Public IsFlashWindowFriendH As Boolean = False

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsFlashWindows() As Boolean()
        Get
            ' The same slot order as BouyomiConfig.IsTalks: A, F, G, Q, P, C, H, then a slot that
            ' is always False.
            Return New Boolean() {IsFlashWindowA, IsFlashWindowF, IsFlashWindowG, IsFlashWindowQ, IsFlashWindowP, IsFlashWindowC, IsFlashWindowH, False}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsFlashWindowFriends() As Boolean()
        Get
            Return New Boolean() {IsFlashWindowFriendA, IsFlashWindowFriendF, IsFlashWindowFriendG, IsFlashWindowFriendQ, IsFlashWindowFriendP, IsFlashWindowFriendC, IsFlashWindowFriendH, False}
        End Get
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
End Class
