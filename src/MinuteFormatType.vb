''' <summary>
''' None is listed first, so it is 0 and an unset field reads as None.
''' </summary>
Public Enum MinuteFormatType
    None
    MM
End Enum
