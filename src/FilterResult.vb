''' <summary>
''' DoNothing leaves the line to later filters; the first Allow or Deny decides.
''' </summary>
Public Enum FilterResult
    DoNothing
    Allow
    Deny
End Enum
