''' <summary>
''' ログ1行が追加されたときのイベントデータ
''' </summary>
Public Class LogEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Backing field for UpdateType; the class has no constructor, so it holds the enum's zero
    ''' value until the raiser sets it.
    ''' </summary>
    Private _UpdateType As UpdateType
    ''' <summary>手動更新か自動更新か</summary>
    Public Property UpdateType() As UpdateType
        Get
            Return _UpdateType
        End Get
        Set(ByVal value As UpdateType)
            _UpdateType = value
        End Set
    End Property

    ''' <summary>
    ''' False unless the raiser sets it.
    ''' </summary>
    Private _ActiveForm As Boolean
    ''' <summary>追加時にウィンドウがアクティブだったか</summary>
    Public Property ActiveForm() As Boolean
        Get
            Return _ActiveForm
        End Get
        Set(ByVal value As Boolean)
            _ActiveForm = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a reference to the entry, not a copy, so later changes to it, such as isFiltered, show
    ''' through this event data; Nothing until set.
    ''' </summary>
    Private _LogInfo As LogInfo
    ''' <summary>追加されたログ</summary>
    Public Property LogInfo() As LogInfo
        Get
            Return _LogInfo
        End Get
        Set(ByVal value As LogInfo)
            _LogInfo = value
        End Set
    End Property

End Class
