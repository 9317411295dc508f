Imports System
Imports System.IO
Imports System.Text


''' <summary>
''' ログファイルを表わすオブジェクト
''' </summary>
''' <remarks></remarks>
Public Class LogFile
    ''' <summary>
    ''' バージョン情報
    ''' </summary>
    ''' <remarks></remarks>
    Public NotInheritable Class LogVersion
        ''' <summary>
        ''' Version parts are set only in the constructor and are read-only afterwards.
        ''' </summary>
        Private _Major As Integer
        ''' <summary>
        ''' メジャーバージョン
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Major() As Integer
            Get
                Return Me._Major
            End Get
        End Property
        Private _Minor As Integer
        ''' <summary>
        ''' マイナーバージョン
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Minor() As Integer
            Get
                Return Me._Minor
            End Get
        End Property
        Private _Revision As Integer
        ''' <summary>
        ''' リビジョン番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Revision() As Integer
            Get
                Return Me._Revision
            End Get
        End Property
        ''' <summary>
        ''' バージョン情報を生成します。
        ''' </summary>
        ''' <param name="major"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal major As Integer)
            ' Missing minor and revision parts default to 0.
            Me.New(major, 0, 0)
        End Sub
        ''' <summary>
        ''' バージョン情報を生成します。
        ''' </summary>
        ''' <param name="major"></param>
        ''' <param name="minor"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal major As Integer, ByVal minor As Integer)
            Me.New(major, minor, 0)
        End Sub
        ''' <summary>
        ''' バージョン情報を生成します。
        ''' </summary>
        ''' <param name="major"></param>
        ''' <param name="minor"></param>
        ''' <param name="revision"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal major As Integer, ByVal minor As Integer, ByVal revision As Integer)
            Me._Major = major
            Me._Minor = minor
            Me._Revision = revision
        End Sub
    End Class


    ''' <summary>
    ''' 無視するエラーの取得，設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IgnoreError() As Boolean
        Get
            Return _IgnoreError
        End Get
        Set(ByVal value As Boolean)
            _IgnoreError = value
        End Set
    End Property
    Private _IgnoreError As Boolean
    ''' <summary>
    ''' ログファイルのバージョン
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>ReadFileまではNothing</remarks>
    Public ReadOnly Property Version() As LogFile.LogVersion
        Get
            Return Me._Version
        End Get
    End Property
    Private _Version As LogFile.LogVersion
    Private _FileName As String
    Private _Position As Long
    Private _Lines As List(Of String)

    ''' <summary>
    ''' ログファイルオブジェクトを生成します。
    ''' </summary>
    ''' <param name="fileName">ログファイルのパス</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal fileName As String)
        Me._FileName = fileName
        Me._Version = Nothing
        Me.index = 0
        Me._Position = 0
        Me._Lines = New List(Of String)
        Me.IsPartial = False
        Me.LastRead = String.Empty
        Me._IgnoreError = False
    End Sub

    ''' <summary>
    ''' フラッシュ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadFile()
        ' Clear drops the lines already handed out and resets index, but _Position is kept.
        ' Each call therefore loads only text appended since the previous call.
        Call Me.Clear()
        ' A version 1 entry whose second line was not written yet is read again with it.
        If Me.HeldLine IsNot Nothing Then
            _Lines.Add(Me.HeldLine)
            Me.HeldLine = Nothing
        End If
        LoadFromFile(_FileName, _Lines, _Position)
        ' Runs only on the first read that yields lines. The version and the step size inc are
        ' fixed together here: major 1 consumes lines in pairs, any other major one line at a
        ' time.
        If Me.Count > 0 AndAlso _Version Is Nothing Then
            'ログファイルの種類を判別
            Dim log_major As Integer = 0
            Dim log_minor As Integer = 0
            Dim log_rev As Integer = 0
            ' A header line starting with "M" must carry "major.minor.rev" as its eighth
            ' space-separated token. Too few tokens or non-numeric parts end in one exception that
            ' quotes the header. After a successful parse the first two lines are skipped.
            If _Lines(0).StartsWith("M") Then
                Try
                    Dim strs() As String = _Lines(0).Split(" "c)

                    'MHFログのバージョン情報抽出
                    Dim bufe() As String = strs(7).Split("."c)

                    log_major = CInt(bufe(0))
                    log_minor = CInt(bufe(1))
                    log_rev = CInt(bufe(2))
                Catch ex As Exception
                    Throw New Exception(String.Format("ログヘッダの解析に失敗しました。: ""{0}""", _Lines(0)))
                End Try

                'MHFログヘッダの情報は不要->除去
                index += 2
            Else
                ' Files without such a header are treated as version 1.0.0.
                log_major = 1
            End If
            'ログのメジャーバージョンによって読み込み量を変更
            If log_major = 1 Then
                'Version1->2行セットで読み込む
                Me.inc = 2
            Else
                'Version2->1行ずつ読み込み
                Me.inc = 1
            End If
            _Version = New LogFile.LogVersion(log_major, log_minor, log_rev)
        End If
        ' An odd line left at the end of a version 1 log waits for its second line.
        If Me.inc = 2 AndAlso (Me.Count - index) Mod 2 = 1 Then
            Me.HeldLine = _Lines(Me.Count - 1)
            _Lines.RemoveAt(Me.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' コレクションの数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return Me._Lines.Count
        End Get
    End Property
    ''' <summary>
    ''' コレクション内を消去
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        Me.index = 0
        Me._Lines = Nothing
        Me._Lines = New List(Of String)
    End Sub
    Private index As Integer
    ''' <summary>
    ''' 読み込み終了->FALSE
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HasNext() As Boolean
        Return Me._Lines.Count > index
    End Function
    Private inc As Integer = -1
    ''' <summary>
    ''' ログ情報を取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetLogInfo() As LogInfo
        Dim l As LogInfo = Nothing
        If Me.HasNext Then
            Try
                ' Major 1 also reads _Lines(index + 1); ReadFile holds back an unpaired last line.
                ' Majors other than 1 and 2 leave l as Nothing.
                If _Version.Major = 1 Then
                    l = New LogInfo(_Lines(index), _Lines(index + 1))
                ElseIf _Version.Major = 2 Then
                    l = New LogInfo(_Lines(index))
                End If
            Catch ex As Exception
                If Not Me.IgnoreError Then
                    Throw New Exception(String.Format("ログの分解に失敗しました。: ""{0}""", _Lines(index)))
                End If
            End Try
            ' Advances even after an ignored failure, so a bad entry is not retried and Nothing is
            ' returned for it.
            index += inc
        End If

        Return l
    End Function

    ''' <summary>
    ''' ログファイルを指定された開始点から読み込みます。
    ''' </summary>
    ''' <param name="filename">読み込み先</param>
    ''' <param name="tmp">ログを格納するリスト</param>
    ''' <param name="pos">対象位置からの読み込み</param>
    ''' <remarks></remarks>
    Private Sub LoadFromFile(ByVal filename As String, ByRef tmp As List(Of String), ByRef pos As Long)
        ' Code page 932 (Shift_JIS). FileShare.ReadWrite allows opening the file while another
        ' process still has it open for writing.
        Dim enccode As Encoding = Encoding.GetEncoding(932)
        Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Dim sr As New StreamReader(fs, enccode)
        ' Closed in Finally, so a failed read or seek does not leave the file open.
        Try
            ' Resumes at the byte offset reached by the previous read.
            sr.BaseStream.Position = pos
            ' Completes the line that was cut off last time with the first line read now.
            If IsPartial AndAlso sr.Peek() > -1 Then
                tmp.Add(Me.LastRead & sr.ReadLine)
            End If
            Do While sr.Peek() > -1
                tmp.Add(sr.ReadLine)
            Loop
            ' The reader has consumed the whole stream, so this is the end-of-file offset used by the
            ' next call.
            pos = sr.BaseStream.Position
            If tmp.Count > 0 Then
                'ログファイルが行の中途で終わっているかを調べる
                'CR+LFで行末となる
                Dim last(1) As Byte
                ' A file not ending in CR LF has an incomplete last line. That line is held in
                ' LastRead and removed from tmp, so it is never parsed half-written. pos is already
                ' past it, which is why it is kept as text.
                sr.BaseStream.Seek(-2, SeekOrigin.End)
                sr.BaseStream.Read(last, 0, 2)
                If last(0) = 13 AndAlso last(1) = 10 Then
                    IsPartial = False
                Else
                    'ログが中途で途切れている場合->次回に追加
                    IsPartial = True
                    LastRead = tmp(tmp.Count - 1)
                    tmp.RemoveAt(tmp.Count - 1)
                End If
            End If
        Finally
            sr.Close()
        End Try
        fs = Nothing
        sr = Nothing
        enccode = Nothing
    End Sub
    Private IsPartial As Boolean
    ''' <summary>
    ''' The first line of a version 1 entry whose second line is not in the file yet
    ''' </summary>
    Private HeldLine As String
    ''' <summary>
    ''' 最後に読んだコンテンツのバッファ
    ''' </summary>
    ''' <remarks></remarks>
    Private LastRead As String
End Class
