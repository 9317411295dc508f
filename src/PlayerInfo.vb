''' <summary>
''' ログに現れた発言者とその発言数
''' </summary>
Public Class PlayerInfo

    ''' <summary>
    ''' The constructor sets only ID and Name, so Count starts at zero until a caller sets it.
    ''' </summary>
    Public Sub New(ByVal id As String, ByVal name As String)
        Me.ID = id
        Me.Name = name
    End Sub

    ''' <summary>
    ''' GetPlayerInfoByID skips entries whose Name equals LogInfo.DefaultMyName, so an entry can be
    ''' found by its ID only once this holds a different name.
    ''' </summary>
    Private _Name As String
    ''' <summary>発言者の名前</summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Private _ID As String
    ''' <summary>発言者のID</summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Private _Count As Integer
    ''' <summary>発言数</summary>
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property

End Class
