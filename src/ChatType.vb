''' <summary>
''' The order is fixed: ColorConfig.ChatColors, BouyomiConfig.IsTalks, NotifyConfig.IsNotifys and
''' Form1's Growl notification types are indexed by it.
''' </summary>
Public Enum ChatType
    A
    F
    G
    Q
    P
    C
    H
    M
    SYSTEM
End Enum
