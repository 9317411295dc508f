''' <summary>
''' ログ表示用のリッチテキストボックス
''' </summary>
''' <remarks>
''' Positions are lines and columns, scroll positions pixels of the content above and left of
''' the view. Written with the control's own members only, so Mono's RichTextBox runs it too.
''' </remarks>
Public Class RichTextBoxEX
    Inherits RichTextBox

    ''' <summary>
    ''' 描画の更新を止めます。
    ''' </summary>
    Public Sub BeginUpdate()
        Me.SuspendLayout()
    End Sub

    ''' <summary>
    ''' 描画の更新を再開します。
    ''' </summary>
    Public Sub EndUpdate()
        Me.ResumeLayout()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' 選択範囲にRTFを挿入します。
    ''' </summary>
    ''' <remarks>
    ''' Mono's reader does not split the line at the closing \par of a piece inserted into
    ''' existing text, so the piece goes in without it and the line break is typed after it. The
    ''' caret ends after the line break, as with Windows' RichTextBox.
    ''' </remarks>
    Public Shadows Property SelectedRtf() As String
        Get
            Return MyBase.SelectedRtf
        End Get
        Set(ByVal value As String)
            If Not value.EndsWith("\par}") Then
                MyBase.SelectedRtf = value
                Return
            End If
            Dim pos As Integer = Me.SelectionStart
            Dim length As Integer = Me.TextLength - Me.SelectionLength
            MyBase.SelectedRtf = value.Substring(0, value.Length - 5) & "}"
            Me.Select(pos + Me.TextLength - length, 0)
            Me.SelectedText = vbLf
        End Set
    End Property

    ''' <summary>
    ''' 文字列を検索し、見つかった範囲を選択します。
    ''' </summary>
    ''' <remarks>
    ''' Mono's Find returns the index of the hit but leaves the selection where it was, while
    ''' Windows' RichTextBox selects the hit; here the hit is selected and scrolled into view.
    ''' </remarks>
    Public Shadows Function Find(ByVal str As String, ByVal start As Integer, ByVal [end] As Integer, ByVal options As RichTextBoxFinds) As Integer
        Dim index As Integer = MyBase.Find(str, start, [end], options)
        If index >= 0 Then
            Me.Select(index, str.Length)
            Me.ScrollToCaret()
        End If
        Return index
    End Function

    ''' <summary>
    ''' キャレットの位置を返します。
    ''' </summary>
    ''' <returns>X: 行内の桁、Y: 行番号</returns>
    Public Function GetPosition() As Point
        Dim line As Integer = Me.GetLineFromCharIndex(Me.SelectionStart)
        Return New Point(Me.SelectionStart - Me.GetFirstCharIndexFromLine(line), line)
    End Function

    ''' <summary>
    ''' キャレットを移動して表示します。行や桁が範囲外なら最後の行や行末に移動します。
    ''' </summary>
    ''' <param name="p">X: 行内の桁、Y: 行番号</param>
    Public Sub SetPosition(ByVal p As Point)
        Dim lastLine As Integer = Me.GetLineFromCharIndex(Me.TextLength)
        Dim line As Integer = Math.Max(0, Math.Min(p.Y, lastLine))
        Dim lineEnd As Integer = Me.TextLength
        If line < lastLine Then lineEnd = Me.GetFirstCharIndexFromLine(line + 1) - 1
        Me.SelectionStart = Math.Min(Me.GetFirstCharIndexFromLine(line) + Math.Max(0, p.X), lineEnd)
        Me.SelectionLength = 0
        Me.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' 現在のキャレットの行番号を返します。
    ''' </summary>
    Public Function GetCurrentLineNumber() As Integer
        Return Me.GetLineFromCharIndex(Me.SelectionStart)
    End Function

    ''' <summary>
    ''' スクロール位置を返します。
    ''' </summary>
    ''' <returns>表示範囲より左と上にある内容の幅と高さ(ピクセル)</returns>
    Public Function GetScrollPosition() As Point
        Dim p0 As Point = Me.GetPositionFromCharIndex(0)
        Return New Point(Math.Max(0, 1 - p0.X), Math.Max(0, -p0.Y))
    End Function

    ''' <summary>
    ''' スクロール位置を設定します。縦は行単位で、キャレットと選択範囲は変わりません。
    ''' </summary>
    ''' <remarks>
    ''' The last line that starts at or above p.Y goes to the top: the caret visits the end, so
    ''' that the view is below the line, and then the line, which scrolls it to the top. Restoring
    ''' the selection scrolls again only when the caret lies outside the new view. The line is
    ''' searched by GetPositionFromCharIndex, as Mono's GetCharIndexFromPosition stops at the view.
    ''' </remarks>
    Public Sub SetScrollPosition(ByVal p As Point)
        Dim start As Integer = Me.SelectionStart
        Dim length As Integer = Me.SelectionLength
        Dim top As Integer = Me.GetPositionFromCharIndex(0).Y
        Dim line As Integer = 0
        Dim last As Integer = Me.GetLineFromCharIndex(Me.TextLength)
        While line < last
            Dim middle As Integer = (line + last + 1) \ 2
            If Me.GetPositionFromCharIndex(Me.GetFirstCharIndexFromLine(middle)).Y - top <= p.Y Then
                line = middle
            Else
                last = middle - 1
            End If
        End While
        Me.SelectionStart = Me.TextLength
        Me.ScrollToCaret()
        Me.SelectionStart = Me.GetFirstCharIndexFromLine(line)
        Me.ScrollToCaret()
        Me.SelectionStart = start
        Me.SelectionLength = length
    End Sub

    ''' <summary>
    ''' 上端からのスクロール量(ピクセル)を返します。
    ''' </summary>
    Public Function GetVScrollPositionFromTop() As Integer
        Return GetScrollPosition().Y
    End Function

    ''' <summary>
    ''' 下端からのスクロール量(ピクセル)、表示範囲より下にある内容の高さを返します。
    ''' </summary>
    Public Function GetVScrollPositionFromBottom() As Integer
        Dim lastLine As Integer = Me.GetLineFromCharIndex(Me.TextLength)
        If lastLine = 0 Then Return 0
        Dim lastTop As Integer = Me.GetPositionFromCharIndex(Me.GetFirstCharIndexFromLine(lastLine)).Y
        Dim height As Integer = lastTop - Me.GetPositionFromCharIndex(Me.GetFirstCharIndexFromLine(lastLine - 1)).Y
        Return Math.Max(0, lastTop + height - Me.ClientSize.Height)
    End Function

End Class
