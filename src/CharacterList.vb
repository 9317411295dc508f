Public Class CharacterList
    Inherits List(Of Character)
    Implements ICloneable

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal collection As IEnumerable(Of Character))
        MyBase.New(collection)
    End Sub

    ''' <summary>
    ''' A new list of copies of the characters.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return New CharacterList(From c As Character In Me Select CType(c.Clone, Character))
    End Function
End Class
