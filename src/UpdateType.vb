''' <summary>
''' Manual is 0, so an unset field reads as Manual.
''' </summary>
Public Enum UpdateType
    ''' <summary>
    ''' 初回以外はすすめない更新
    ''' </summary>
    Manual
    Auto
End Enum
