''' <summary>
''' Compares characters with NearlyEquals, so a key known only by its name or only by its ID finds
''' the line's character. NearlyEquals links characters through either their IDs or their names,
''' so no hash drawn from them would agree with it, and every character hashes alike.
''' </summary>
Public Class CharacterComparer
    Implements IEqualityComparer(Of Character)

    Public Overloads Function Equals(ByVal x As Character, ByVal y As Character) As Boolean Implements IEqualityComparer(Of Character).Equals
        If x Is Nothing OrElse y Is Nothing Then Return x Is y
        Return x.NearlyEquals(y)
    End Function

    Public Overloads Function GetHashCode(ByVal obj As Character) As Integer Implements IEqualityComparer(Of Character).GetHashCode
        Return 0
    End Function
End Class
