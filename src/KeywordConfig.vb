''' <summary>
''' The keywords, in the order the options dialog lists them.
''' </summary>
Public Class KeywordConfig
    Implements ICloneable

    Public Keywords As New List(Of Keyword)

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim newConfig As New KeywordConfig
        For Each k As Keyword In Keywords
            newConfig.Keywords.Add(CType(k.Clone, Keyword))
        Next
        Return newConfig
    End Function
End Class
