''' <summary>
''' Shows the lines whose contents match an enabled keyword.
''' </summary>
Public Class KeywordChatFilter
    Implements IFilter

    Public Sub New()
        MyBase.New()
        ' Allow filters run at 10, ahead of AtCodeFilter (20) and the deny filters (50), so a line
        ' they let through is shown even when a deny filter would hide it.
        Priority = 10
        ' Regular, so FilterList.Clear keeps this filter in the list.
        IsRegular = True
    End Sub

    Private _Keywords As List(Of Keyword) = New List(Of Keyword)
    ''' <summary>
    ''' キーワード
    ''' </summary>
    Public Property Keywords() As List(Of Keyword)
        Get
            Return _Keywords
        End Get
        Set(ByVal Value As List(Of Keyword))
            _Keywords = Value
        End Set
    End Property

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

        If info.IsMatched(Keywords) Then
            Return FilterResult.Allow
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
