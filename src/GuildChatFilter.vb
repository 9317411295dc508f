''' <summary>
''' Hides messages whose ChatType is G (guild chat).
''' </summary>
Public Class GuildChatFilter
    Implements IFilter

    Public Sub New()
        MyBase.New()
        ' Deny filters run at 50, after the allow filters (10).
        Priority = 50
        ' Not regular, so FilterList.Clear resets and removes this filter.
        IsRegular = False
    End Sub

#Region " IFilter メンバ "

    Private _Priority As Integer
    Private _IsRegular As Boolean

    ''' <summary>
    ''' 優先順位を取得もしくは設定します。
    ''' </summary>
    ''' <value>優先順位。</value>
    ''' <returns>優先順位。</returns>
    Public Property Priority() As Integer Implements IFilter.Priority
        Get
            Return _Priority
        End Get
        Set(ByVal Value As Integer)
            _Priority = Value
        End Set
    End Property

    Public Property IsRegular() As Boolean Implements IFilter.IsRegular
        Get
            Return _IsRegular
        End Get
        Set(ByVal Value As Boolean)
            _IsRegular = Value
        End Set
    End Property

    ''' <summary>
    ''' 指定したLogInfoオブジェクトがフィルタに抵触するか否か。
    ''' 引数にはLogInfoオブジェクトを指定する。
    ''' </summary>
    ''' <param name="info">評価するオブジェクト。</param>
    Public Function Accept(ByVal info As LogInfo) As FilterResult _
        Implements IFilter.Accept

        ' Only ChatType.G is denied. Every other type is left to later filters.
        If info.ChatType = ChatType.G Then
            Return FilterResult.Deny
        Else
            Return FilterResult.DoNothing
        End If
    End Function

    ''' <summary>
    ''' Holds no state, so there is nothing to reset.
    ''' </summary>
    Public Sub Reset() Implements IFilter.Reset

    End Sub

#End Region

End Class
