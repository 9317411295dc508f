''' <summary>
''' None is the default value (zero); DD is the only other choice.
''' </summary>
Public Enum DayFormatType
    None
    DD
End Enum
