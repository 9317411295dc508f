''' <summary>
''' Three year-format options: None is 0, YY is 1 and YYYY is 2.
''' </summary>
Public Enum YearFormatType
    None
    YY
    YYYY
End Enum
