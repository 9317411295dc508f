''' <summary>
''' Voice choices: Default is explicitly 0, and the rest follow as 1 through 8.
''' </summary>
Public Enum VoiceType
    [Default] = 0
    Female1
    Female2
    Male1
    Male2
    Imd1
    Robot1
    Machine1
    Machine2
End Enum
