''' <summary>
''' Only member is None, value 0, the default of any unset field.
''' </summary>
Public Enum NpcType
    None
End Enum
