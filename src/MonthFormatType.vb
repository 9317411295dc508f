''' <summary>
''' Two choices: None (0, the value of an unset field) and MM (1).
''' </summary>
Public Enum MonthFormatType
    None
    MM
End Enum
