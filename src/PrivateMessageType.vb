''' <summary>
''' Distinguishes sent from received private messages; Send is 0, Receive 1.
''' </summary>
Public Enum PrivateMessageType
    Send
    Receive
End Enum
