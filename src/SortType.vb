''' <summary>
''' Two sort orders with fixed values: ascending 0, descending 1.
''' </summary>
Public Enum SortType
    AscendingOrder = 0
    DescendingOrder = 1
End Enum
