''' <summary>
''' None is the default value (zero); HH is the only other choice.
''' </summary>
Public Enum HourFormatType
    None
    HH
End Enum
