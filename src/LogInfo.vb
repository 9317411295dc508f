''' <summary>
''' チャットログの1件(1発言)を表わすオブジェクト
''' </summary>
''' <remarks>
''' Version 2: one line, seven TAB-separated fields:
''' "yyyy/MM/dd HH:mm:ss" TYPE ID NAME TOID TONAME CONTENTS.
''' Version 1: two lines, "yyyy/MM/dd HH:mm:ss" TYPE ID NAME (TAB-separated), then the contents.
''' A short mail: five lines, date ("yyyy/MM/dd HH:mm:ss"), sender ID, sender name, subject, body.
''' A malformed line throws, and LogFile.IgnoreError decides what happens to it.
''' </remarks>
Public Class LogInfo

    ''' <summary>
    ''' The placeholder the game writes for the player's own name in P lines. The brackets keep it
    ''' apart from every real character name.
    ''' </summary>
    Public Shared DefaultMyName As String = "[自分]"
    ''' <summary>SYSTEM行に表示する名前</summary>
    Public Shared DefaultSystemName As String = "[システム]"
    ''' <summary>SYSTEM行に表示するID</summary>
    Public Shared DefaultSystemID As String = "SYSTEM"
    ''' <summary>
    ''' The configured partners; their lines count as NPC lines.
    ''' </summary>
    Public Shared PartnerList As New CharacterList

    Private Const TimeFormat As String = "yyyy/MM/dd HH:mm:ss"

    ''' <summary>
    ''' Version 1: the header line and the contents line.
    ''' </summary>
    Public Sub New(ByVal line1 As String, ByVal line2 As String)
        Dim f() As String = SplitFields(line1, 4)
        SetFields(f(0), f(1), f(2), f(3), String.Empty, String.Empty, line2)
    End Sub

    ''' <summary>
    ''' Version 2: one line. A TAB inside the contents stays part of the contents.
    ''' </summary>
    Public Sub New(ByVal line As String)
        Dim f() As String = SplitFields(line, 7)
        SetFields(f(0), f(1), f(2), f(3), f(4), f(5), f(6))
    End Sub

    ''' <summary>
    ''' A short mail, shown as one ChatType.M line: "【subject】body".
    ''' </summary>
    Public Sub New(ByVal dateText As String, ByVal id As String, ByVal name As String, ByVal subject As String, ByVal body As String)
        Me.Time = Date.ParseExact(dateText, TimeFormat, Globalization.CultureInfo.InvariantCulture)
        Me.ChatType = ChatType.M
        Me.ID = id
        Me.Name = name
        Me.Contents = String.Format("【{0}】{1}", subject, body)
    End Sub

    Private Shared Function SplitFields(ByVal line As String, ByVal count As Integer) As String()
        Dim f() As String = line.Split(New Char() {ControlChars.Tab}, count)
        If f.Length < count Then
            Throw New FormatException(String.Format("{0} fields expected: ""{1}""", count, line))
        End If
        Return f
    End Function

    ''' <summary>
    ''' SYSTEM lines take DefaultSystemID and DefaultSystemName. In a P line the side that carries
    ''' DefaultMyName is the player: NAME for a sent message, otherwise it is a received one.
    ''' </summary>
    Private Sub SetFields(ByVal time As String, ByVal type As String, ByVal id As String, ByVal name As String, ByVal toId As String, ByVal toName As String, ByVal contents As String)
        Me.Time = Date.ParseExact(time, TimeFormat, Globalization.CultureInfo.InvariantCulture)
        If Not [Enum].IsDefined(GetType(ChatType), type) Then
            Throw New FormatException(String.Format("unknown chat type: ""{0}""", type))
        End If
        Me.ChatType = CType([Enum].Parse(GetType(ChatType), type), ChatType)
        If Me.ChatType = ChatType.SYSTEM Then
            id = DefaultSystemID
            name = DefaultSystemName
        End If
        Me.ID = id
        Me.Name = name
        Me.ToID = toId
        Me.ToName = toName
        Me.Contents = contents
        If Me.ChatType = ChatType.P Then
            Me.PrivateMessageType = If(name = DefaultMyName, PrivateMessageType.Send, PrivateMessageType.Receive)
        End If
    End Sub

    Private _Time As Date
    ''' <summary>発言日時</summary>
    Public Property Time() As Date
        Get
            Return _Time
        End Get
        Set(ByVal value As Date)
            _Time = value
        End Set
    End Property

    Private _ChatType As ChatType
    ''' <summary>チャットの種類</summary>
    Public Property ChatType() As ChatType
        Get
            Return _ChatType
        End Get
        Set(ByVal value As ChatType)
            _ChatType = value
        End Set
    End Property

    Private _ID As String = String.Empty
    ''' <summary>発言者のID</summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = If(value, String.Empty)
        End Set
    End Property

    Private _Name As String = String.Empty
    ''' <summary>発言者の名前</summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = If(value, String.Empty)
        End Set
    End Property

    Private _ToID As String = String.Empty
    ''' <summary>P(個人宛)の相手のID</summary>
    Public Property ToID() As String
        Get
            Return _ToID
        End Get
        Set(ByVal value As String)
            _ToID = If(value, String.Empty)
        End Set
    End Property

    Private _ToName As String = String.Empty
    ''' <summary>P(個人宛)の相手の名前</summary>
    Public Property ToName() As String
        Get
            Return _ToName
        End Get
        Set(ByVal value As String)
            _ToName = If(value, String.Empty)
        End Set
    End Property

    Private _Contents As String = String.Empty
    ''' <summary>発言内容</summary>
    Public Property Contents() As String
        Get
            Return _Contents
        End Get
        Set(ByVal value As String)
            _Contents = If(value, String.Empty)
        End Set
    End Property

    Private _PrivateMessageType As PrivateMessageType
    ''' <summary>P行の送信/受信の別</summary>
    Public Property PrivateMessageType() As PrivateMessageType
        Get
            Return _PrivateMessageType
        End Get
        Set(ByVal value As PrivateMessageType)
            _PrivateMessageType = value
        End Set
    End Property

    Private _isFiltered As Boolean
    ''' <summary>フィルタで非表示になっているか</summary>
    Public Property isFiltered() As Boolean
        Get
            Return _isFiltered
        End Get
        Set(ByVal value As Boolean)
            _isFiltered = value
        End Set
    End Property

    ''' <summary>
    ''' The speaker, built from the current ID and Name (SYSTEM lines: the default system ones).
    ''' </summary>
    Public ReadOnly Property Character() As Character
        Get
            Return New Character(ID, Name)
        End Get
    End Property

    ''' <summary>
    ''' A notice: a chat channel line with neither ID nor name (party joins in Q, guild information
    ''' in G, announcements in A).
    ''' </summary>
    Public ReadOnly Property IsMessage() As Boolean
        Get
            Return ChatType <> ChatType.SYSTEM AndAlso ChatType <> ChatType.M AndAlso ID = "" AndAlso Name = ""
        End Get
    End Property

    ''' <summary>
    ''' A speaker with a name and no ID, or one of the configured partners.
    ''' </summary>
    Public ReadOnly Property isNpc() As Boolean
        Get
            If ChatType = ChatType.SYSTEM OrElse ChatType = ChatType.M OrElse IsMessage Then Return False
            Return (ID = "" AndAlso Name <> "") OrElse Character.IsContained(PartnerList)
        End Get
    End Property

    ''' <summary>
    ''' True when an enabled keyword matches the contents.
    ''' </summary>
    Public Function IsMatched(ByVal keywords As IEnumerable(Of Keyword)) As Boolean
        For Each kw As Keyword In keywords
            If kw.Enabled AndAlso kw.Match(Contents).Success Then Return True
        Next
        Return False
    End Function

End Class
