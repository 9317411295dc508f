''' <summary>
''' The characters the settings know: the player's own, friends, and partners (shown as NPCs).
''' </summary>
Public Class CharacterConfig
    Implements ICloneable

    Public MyCharacters As New CharacterList
    Public FriendCharacters As New CharacterList
    Public PartnerCharacters As New CharacterList

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newConfig As CharacterConfig = CType(Me.MemberwiseClone(), CharacterConfig)
        newConfig.MyCharacters = CType(MyCharacters.Clone, CharacterList)
        newConfig.FriendCharacters = CType(FriendCharacters.Clone, CharacterList)
        newConfig.PartnerCharacters = CType(PartnerCharacters.Clone, CharacterList)
        Return newConfig
    End Function
End Class
