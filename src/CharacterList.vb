Public Class CharacterList
    Inherits List(Of Character)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal collection As IEnumerable(Of Character))
        MyBase.New(collection)
    End Sub
End Class
