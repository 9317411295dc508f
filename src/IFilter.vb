''' <summary>
''' A rule of FilterList: the lowest Priority is asked first, and the first Allow or Deny decides.
''' Regular filters stay in the list when it is cleared; the others are Reset and removed.
''' </summary>
Public Interface IFilter
    Property Priority() As Integer
    Property IsRegular() As Boolean
    Function Accept(ByVal info As LogInfo) As FilterResult
    Sub Reset()
End Interface
