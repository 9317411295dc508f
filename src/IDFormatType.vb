''' <summary>
''' How the name column is shown: IDOnly is a 14 wide column (the name, or the ID in ID mode),
''' NameWithID a 22 wide one (the name, or name(ID) in ID mode).
''' </summary>
Public Enum IDFormatType
    None
    IDOnly
    NameWithID
End Enum
