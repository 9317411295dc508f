''' <summary>
''' OptionDialog converts 0 and 1 to these, so the values are fixed.
''' </summary>
Public Enum SortType
    AscendingOrder = 0
    DescendingOrder = 1
End Enum
