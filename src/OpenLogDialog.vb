''' <summary>
''' Lists the chat logs (mhflog_*.txt) of a folder, newest first, and lets one be chosen.
''' </summary>
Public Class OpenLogDialog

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

    Private _FileName As String = String.Empty
    ''' <summary>
    ''' The chosen log, as the folder's file watcher names it (Path joined with the file name).
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            Return _FileName
        End Get
    End Property

    Private _IsActiveLog As Boolean = False
    ''' <summary>
    ''' True when the chosen log is the newest one, the one the game writes to.
    ''' </summary>
    Public ReadOnly Property IsActiveLog() As Boolean
        Get
            Return _IsActiveLog
        End Get
    End Property

    Private Sub OpenLogDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IO.Directory.Exists(_Path) Then Return

        Dim items As New List(Of ListViewItem)
        For Each f As String In IO.Directory.GetFiles(_Path, "mhflog_*.txt")
            Dim fi As New IO.FileInfo(f)
            Dim item As New ListViewItem(fi.Name)
            item.SubItems.Add(fi.LastWriteTime.ToString("yyyy/MM/dd HH:mm:ss"))
            item.SubItems.Add(String.Format("{0:#,0} KB", Math.Ceiling(fi.Length / 1024)))
            items.Add(item)
        Next
        ' Newest first: by time, then by name.
        Dim comparer As New LogDialogComparer(1, 0)
        comparer.Sorting = SortOrder.Descending
        items.Sort(comparer)

        Me.ListView1.Items.AddRange(items.ToArray)
        If items.Count > 0 Then items(0).Selected = True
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
        ' Joined like FileSystemEventArgs.FullPath, so Form1 can compare the two.
        _FileName = IO.Path.Combine(_Path, item.Text)
        _IsActiveLog = (item.Index = 0)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
