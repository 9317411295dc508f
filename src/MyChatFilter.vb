''' <summary>
''' Shows the lines spoken by or sent to one of the player's own characters.
''' </summary>
Public Class MyChatFilter
    Implements IFilter

    Public Sub New()
        MyBase.New()
        ' Allow filters run at 10, ahead of AtCodeFilter (20) and the deny filters (50), so a line
        ' they let through is shown even when a deny filter would hide it.
        Priority = 10
        ' Regular, so FilterList.Clear keeps this filter in the list.
        IsRegular = True
    End Sub

    Private _MyCharacters As CharacterList = New CharacterList
    ''' <summary>
    ''' 自分のキャラクター
    ''' </summary>
    Public Property MyCharacters() As CharacterList
        Get
            Return _MyCharacters
        End Get
        Set(ByVal Value As CharacterList)
            _MyCharacters = Value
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

        ' The recipient is only set in P lines; an empty one matches no character.
        If info.Character.IsContained(MyCharacters) OrElse New Character(info.ToID, info.ToName).IsContained(MyCharacters) Then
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
