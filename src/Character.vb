''' <summary>
''' A player character: its ID and name. Either may be empty in the settings, where a character
''' is known only by one of them; NearlyEquals and IsContained match such entries.
''' </summary>
Public Class Character
    Implements ICloneable

    Private _ID As String = String.Empty
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = If(value, String.Empty)
        End Set
    End Property

    Private _Name As String = String.Empty
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = If(value, String.Empty)
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal id As String, ByVal name As String)
        Me.ID = id
        Me.Name = name
    End Sub

    ''' <summary>
    ''' Both the ID and the name must match.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim c As Character = TryCast(obj, Character)
        If c Is Nothing Then Return False
        Return c.ID = Me.ID AndAlso c.Name = Me.Name
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return ID.GetHashCode() Xor Name.GetHashCode()
    End Function

    ''' <summary>
    ''' Matches by ID when both have one, otherwise by name when both have one. Two entries
    ''' with nothing in common to compare do not match.
    ''' </summary>
    Public Function NearlyEquals(ByVal c As Character) As Boolean
        If c Is Nothing Then Return False
        If ID <> "" AndAlso c.ID <> "" Then Return ID = c.ID
        If Name <> "" AndAlso c.Name <> "" Then Return Name = c.Name
        Return False
    End Function

    ''' <summary>
    ''' True when an entry of the list NearlyEquals this character.
    ''' </summary>
    Public Function IsContained(ByVal list As IEnumerable(Of Character)) As Boolean
        If list Is Nothing Then Return False
        For Each c As Character In list
            If NearlyEquals(c) Then Return True
        Next
        Return False
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return New Character(ID, Name)
    End Function
End Class
