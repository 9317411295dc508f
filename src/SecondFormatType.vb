''' <summary>
''' Two formats with implicit values: None is 0 and SS is 1.
''' </summary>
Public Enum SecondFormatType
    None
    SS
End Enum
