''' <summary>
''' Searches the contents of every chat log (mhflog_*.txt) of a folder and lists the hits.
''' </summary>
Public Class GrepDialog

    ''' <summary>
    ''' Raised when a hit is chosen.
    ''' </summary>
    ''' <param name="fileName">the log's file name, relative to Path</param>
    ''' <param name="pos">2 * (entry index + 1); the caller opens entry pos / 2 - 1</param>
    Public Event ResultClick(ByVal fileName As String, ByVal pos As Integer)

    Private _Path As String = String.Empty
    ''' <summary>
    ''' The chat log folder.
    ''' </summary>
    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
        End Set
    End Property

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Dim text As String = Me.TextSearch.Text
        Me.ListView1.Items.Clear()
        If text.IsEmpty() OrElse Not IO.Directory.Exists(_Path) Then Return

        Me.Cursor = Cursors.WaitCursor
        Me.ListView1.BeginUpdate()
        Dim files() As String = IO.Directory.GetFiles(_Path, "mhflog_*.txt")
        Array.Sort(files)
        For Each f As String In files
            Dim name As String = IO.Path.GetFileName(f)
            Dim log As New LogFile(f)
            log.IgnoreError = True
            log.ReadFile()
            ' The entry's index among the parsed entries, which is its position in the viewer's
            ' list: the viewer skips the entries that failed to parse, as this does.
            Dim index As Integer = 0
            While log.HasNext
                Dim inf As LogInfo = log.GetLogInfo
                If inf IsNot Nothing Then
                    If inf.Contents.Contains(text) Then
                        Dim item As New ListViewItem(name)
                        item.SubItems.Add(inf.Time.ToString("yyyy/MM/dd HH:mm:ss"))
                        item.SubItems.Add(inf.Contents)
                        item.Tag = 2 * (index + 1)
                        Me.ListView1.Items.Add(item)
                    End If
                    index += 1
                End If
            End While
        Next
        Me.ListView1.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        OpenSelected()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        OpenSelected()
    End Sub

    Private Sub OpenSelected()
        If Me.ListView1.SelectedItems.Count = 0 Then Return
        Dim item As ListViewItem = Me.ListView1.SelectedItems(0)
        RaiseEvent ResultClick(item.Text, CInt(item.Tag))
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
