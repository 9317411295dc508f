Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' ログをRTFに整形するオブジェクト
''' </summary>
''' <remarks>
''' A line is the LogFormat prefix, then the contents; a P line puts "&gt;&gt; " and the other
''' party with ": " before its contents. The name column is padded or cut by its Shift_JIS width.
''' Colours: a keyword line takes the keyword's own colours (UseOwnColor; Color.Empty keeps the
''' line's colour, or no background) or ColorConfig's keyword colours; a line by an own character
''' the channel's own colour; any other line the channel colour. Characters past ASCII are
''' written as \uN? escapes, which Mono's RichTextBox reads as well as Windows'.
''' </remarks>
Public Class RtfFormatter

    Private _LogList As LogInfoList
    Private _ColorConfig As New ColorConfig
    Private _MyCharacters As New CharacterList
    Private _Keywords As New List(Of Keyword)

    ''' <summary>
    ''' 整形するログを指定して生成します。
    ''' </summary>
    Public Sub New(ByVal logList As LogInfoList)
        _LogList = logList
    End Sub

    Private _Font As Font = Control.DefaultFont
    ''' <summary>
    ''' 表示フォント
    ''' </summary>
    Public Property Font() As Font
        Get
            Return _Font
        End Get
        Set(ByVal value As Font)
            _Font = value
        End Set
    End Property

    Private _LogFormat As New LogFormat
    ''' <summary>
    ''' 行頭の形式
    ''' </summary>
    Public Property LogFormat() As LogFormat
        Get
            Return _LogFormat
        End Get
        Set(ByVal value As LogFormat)
            _LogFormat = value
        End Set
    End Property

    ''' <summary>
    ''' 色設定を設定します。
    ''' </summary>
    Public Sub SetColorConfig(ByVal config As ColorConfig)
        _ColorConfig = config
    End Sub

    ''' <summary>
    ''' 自分のキャラクターを設定します。
    ''' </summary>
    Public Sub SetMyCharacters(ByVal characters As CharacterList)
        _MyCharacters = characters
    End Sub

    ''' <summary>
    ''' キーワードを設定します。
    ''' </summary>
    Public Sub SetKeyword(ByVal keywords As List(Of Keyword))
        _Keywords = keywords
    End Sub

    ''' <summary>
    ''' 1件のRTF。1行で、改行で終わります。
    ''' </summary>
    ''' <param name="index">ログリストの位置</param>
    Public ReadOnly Property Item(ByVal index As Integer) As String
        Get
            Dim colors As New List(Of Color)
            Dim line As String = FormatLine(_LogList(index), colors)
            Return Header(colors) & line & "}"
        End Get
    End Property

    ''' <summary>
    ''' 表示する全件のRTF。表示順で、1件1行です。
    ''' </summary>
    Public ReadOnly Property RTF() As String
        Get
            Dim colors As New List(Of Color)
            Dim lines As New StringBuilder
            For Each i As Integer In _LogList.ShownOrder()
                Dim inf As LogInfo = _LogList(i)
                If Not inf.isFiltered Then lines.Append(FormatLine(inf, colors))
            Next
            Return Header(colors) & lines.ToString() & "}"
        End Get
    End Property

    ''' <summary>
    ''' The font and colour tables and the font; colour n of the list is \cf(n+1).
    ''' </summary>
    Private Function Header(ByVal colors As List(Of Color)) As String
        Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg932\deff0{\fonttbl{\f0\fnil\fcharset128 ")
        sb.Append(Escape(Font.Name)).Append(";}}{\colortbl ;")
        For Each c As Color In colors
            sb.AppendFormat("\red{0}\green{1}\blue{2};", c.R, c.G, c.B)
        Next
        sb.Append("}\f0\fs").Append(CInt(Font.SizeInPoints * 2))
        If Font.Bold Then sb.Append("\b")
        If Font.Italic Then sb.Append("\i")
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' One line, "\cfN\highlightM text\par", adding its colours to the list.
    ''' </summary>
    Private Function FormatLine(ByVal inf As LogInfo, ByVal colors As List(Of Color)) As String
        Dim fore As Color = _ColorConfig.ChatColors(inf.ChatType)
        Dim back As Color = Color.Empty
        If inf.Character.IsContained(_MyCharacters) AndAlso Not _ColorConfig.ChatColorsSelf(inf.ChatType).IsEmpty Then
            fore = _ColorConfig.ChatColorsSelf(inf.ChatType)
        End If
        For Each kw As Keyword In _Keywords
            If kw.Enabled AndAlso kw.Match(inf.Contents).Success Then
                If kw.UseOwnColor Then
                    If Not kw.ForeColor.IsEmpty Then fore = kw.ForeColor
                    back = kw.BackColor
                Else
                    fore = _ColorConfig.KeywordForeColor
                    back = _ColorConfig.KeywordBackColor
                End If
                Exit For
            End If
        Next

        Dim contents As String = inf.Contents
        If inf.ChatType = ChatType.P Then contents = String.Format(">> {0}: {1}", Label(inf.ToID, inf.ToName), contents)
        Return String.Format("\cf{0}\highlight{1} {2}\par", ColorIndex(colors, fore), ColorIndex(colors, back), _
                             Escape(FormatPrefix(inf) & contents))
    End Function

    ''' <summary>
    ''' LogFormat's prefix. The names are padded and cut to the column's Shift_JIS width here, and
    ''' the column's own alignment, which counts characters, is taken out of the format.
    ''' </summary>
    Private Function FormatPrefix(ByVal inf As LogInfo) As String
        Dim args() As Object = {IdLabel(inf.ID, inf.Name), inf.Time, "", "", "", "", "", inf.Name, "", NameWithId(inf.ID, inf.Name)}
        Dim fmt As String = Regex.Replace(LogFormat.ToString(), "\{(\d+),-(\d+)\}", _
            Function(m As Match)
                Dim n As Integer = CInt(m.Groups(1).Value)
                Dim width As Integer = CInt(m.Groups(2).Value)
                args(n) = CStr(args(n)).GetMultiByteLeft(width).PadRightWithSpace(width)
                Return "{" & n & "}"
            End Function)
        Return String.Format(Globalization.CultureInfo.InvariantCulture, fmt, args)
    End Function

    ''' <summary>
    ''' A character as the name column shows it: ID mode takes the ID (the name when there is
    ''' none) or "name(ID)", by IDFormatType.
    ''' </summary>
    Private Function Label(ByVal id As String, ByVal name As String) As String
        If Not LogFormat.WithID Then Return name
        Select Case LogFormat.IDFormatType
            Case IDFormatType.IDOnly
                Return IdLabel(id, name)
            Case IDFormatType.NameWithID
                Return NameWithId(id, name)
        End Select
        Return name
    End Function

    Private Shared Function IdLabel(ByVal id As String, ByVal name As String) As String
        Return If(id = "", name, id)
    End Function

    Private Shared Function NameWithId(ByVal id As String, ByVal name As String) As String
        Return If(id = "", name, String.Format("{0}({1})", name, id))
    End Function

    ''' <summary>
    ''' The colour's \cf number, 0 (the default) for Color.Empty.
    ''' </summary>
    Private Shared Function ColorIndex(ByVal colors As List(Of Color), ByVal c As Color) As Integer
        If c.IsEmpty Then Return 0
        Dim i As Integer = colors.FindIndex(Function(x) x.ToArgb = c.ToArgb)
        If i < 0 Then
            colors.Add(c)
            i = colors.Count - 1
        End If
        Return i + 1
    End Function

    ''' <summary>
    ''' RTF text: \ { } escaped, a TAB as \tab, characters past ASCII as \uN? (N signed 16 bit).
    ''' </summary>
    Private Shared Function Escape(ByVal text As String) As String
        Dim sb As New StringBuilder
        For Each ch As Char In text
            Dim code As Integer = Convert.ToInt32(ch)
            If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                sb.Append("\"c).Append(ch)
            ElseIf ch = ControlChars.Tab Then
                sb.Append("\tab ")
            ElseIf code > 127 Then
                sb.Append("\u").Append(If(code > 32767, code - 65536, code)).Append("?"c)
            Else
                sb.Append(ch)
            End If
        Next
        Return sb.ToString()
    End Function

End Class
