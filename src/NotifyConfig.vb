''' <summary>
''' Holds notification settings as public fields with defaults for XML serialization, plus a nested
''' GrowlConfig holding host, password and port. IsNotifys and IsNotifyFriends repack the per-letter
''' flags into eight-slot arrays in the order A, F, G, Q, P, C, H. The final slot of each array is
''' always False. Clone copies the flags and builds a separate GrowlConfig, so changes to one
''' instance's Growl settings do not reach the other.
''' </summary>
Public Class NotifyConfig
    Implements ICloneable

    ''' <summary>
    ''' GrowlConfig does not implement ICloneable, so NotifyConfig.Clone copies its four fields one
    ''' by one. A field added here must also be copied there, or clones will carry its default.
    ''' </summary>
    Public Class GrowlConfig
        Public UseGrowl As Boolean = False
        Public Host As String = "127.0.0.1"
        Public Password As String = ""
        Public Port As Integer = 23053
    End Class

    Public IsNotifyA As Boolean = False
    Public IsNotifyF As Boolean = False
    Public IsNotifyG As Boolean = False
    Public IsNotifyQ As Boolean = False
    Public IsNotifyP As Boolean = True
    Public IsNotifyC As Boolean = False
    Public IsNotifyH As Boolean = False

    Public IsNotifyMe As Boolean = False
    Public IsNotifyFriend As Boolean = True
    Public IsNotifyKeyword As Boolean = True
    Public IsNotifyFriendA As Boolean = False
    Public IsNotifyFriendF As Boolean = True
    Public IsNotifyFriendG As Boolean = True
    Public IsNotifyFriendQ As Boolean = False
    Public IsNotifyFriendP As Boolean = True
    Public IsNotifyFriendC As Boolean = True
    Public IsNotifyFriendH As Boolean = False

    Public Growl As New GrowlConfig


    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsNotifys() As Boolean()
        Get
            ' IsNotifys(4) is IsNotifyP, the only per-letter flag that defaults to True, and
            ' IsNotifys(7) is always False.
            Return New Boolean() {IsNotifyA, _
                                    IsNotifyF, _
                                    IsNotifyG, _
                                    IsNotifyQ, _
                                    IsNotifyP, _
                                    IsNotifyC, _
                                    IsNotifyH, _
                                    False}
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsNotifyFriends() As Boolean()
        Get
            Return New Boolean() {IsNotifyFriendA, _
                                    IsNotifyFriendF, _
                                    IsNotifyFriendG, _
                                    IsNotifyFriendQ, _
                                    IsNotifyFriendP, _
                                    IsNotifyFriendC, _
                                    IsNotifyFriendH, _
                                    False}
        End Get
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newNotify As NotifyConfig = CType(Me.MemberwiseClone(), NotifyConfig)
        ' Strings are immutable, so copying the Host and Password references is enough. The new
        ' GrowlConfig object is what stops the two configs from sharing state.
        newNotify.Growl = New GrowlConfig
        newNotify.Growl.UseGrowl = Me.Growl.UseGrowl
        newNotify.Growl.Host = Me.Growl.Host
        newNotify.Growl.Password = Me.Growl.Password
        newNotify.Growl.Port = Me.Growl.Port

        Return newNotify
    End Function
End Class
