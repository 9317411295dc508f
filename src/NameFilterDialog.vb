' Shows the characters from a name list in a checkable ListView and collects the checked ones into
' CharaList when OK is pressed. The custom ShowDialog fills the list before the form opens, and
' the Load handler then sorts it by the count column in descending order through
' NameFilterDialogComparer. The two labels check or clear every item.
Imports System
Imports System.Windows.Forms

Public Class NameFilterDialog

    Public Sub New()
        ' CharaList starts empty; OK appends to it and never clears it.
        Me.CharaList = New CharacterList
        InitializeComponent()
    End Sub

    Public Property CharaList() As CharacterList
        Get
            Return _CharaList
        End Get
        Set(ByVal value As CharacterList)
            _CharaList = value
        End Set
    End Property

    Dim _CharaList As CharacterList

    Shadows Function ShowDialog(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal NameList As Dictionary(Of Character, PlayerInfo), ByVal OldCharaList As CharacterList) As System.Windows.Forms.DialogResult
        Me.ListView1.BeginUpdate()
        ' Each row holds the name, the ID and the Count of that character's PlayerInfo as text,
        ' and the Count column is the one the comparer parses. Tag keeps the check state taken
        ' from OldCharaList.
        For Each chara As Character In NameList.Keys
            Dim litem As New ListViewItem(chara.Name)
            Dim bchecked As Boolean = OldCharaList.Contains(chara)
            litem.Checked = bchecked
            litem.SubItems.Add(chara.ID)
            litem.SubItems.Add(CStr(NameList(chara).Count))
            litem.Tag = bchecked
            Me.ListView1.Items.Add(litem)
        Next
        For Each item As ColumnHeader In Me.ListView1.Columns
            ' A width of -2 makes the ListView size each column automatically.
            item.Width = -2
        Next
        Me.ListView1.EndUpdate()
        Return MyBase.ShowDialog(Owner)
    End Function

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        For Each item As ListViewItem In Me.ListView1.Items
            If item.Checked Then
                ' The Character is built from subitem 1, the ID, and subitem 0, the name, in that
                ' argument order.
                Me.CharaList.Add(New Character(item.SubItems(1).Text, item.SubItems(0).Text))
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NameFilterDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Column 2 is the count column. Load runs inside MyBase.ShowDialog, so assigning
        ' ListViewItemSorter here sorts the rows that ShowDialog has already added.
        Dim lvComparer As New NameFilterDialogComparer(2)
        lvComparer.Sorting = Windows.Forms.SortOrder.Descending
        Me.ListView1.ListViewItemSorter = lvComparer
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        For Each item As ListViewItem In Me.ListView1.Items
            item.Checked = True
        Next
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        For Each item As ListViewItem In Me.ListView1.Items
            item.Checked = False
        Next
    End Sub
End Class

Public Class NameFilterDialogComparer
    Implements System.Collections.IComparer

    Private _column As Integer
    Public Property Sorting() As SortOrder
        Get
            Return _Sorting
        End Get
        Set(ByVal value As SortOrder)
            _Sorting = value
        End Set
    End Property
    Private _Sorting As SortOrder = SortOrder.Ascending
    Public Sub New(ByVal col As Integer)
        Me._column = col
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
         Implements System.Collections.IComparer.Compare

        Dim itemx As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemy As ListViewItem = DirectCast(y, ListViewItem)

        ' Both texts must parse as Integer, or Integer.Parse throws. For example, counts 5 and 3
        ' give 1, and Descending turns that into -1, so 5 sorts first.
        Dim ix As Integer = Integer.Parse(itemx.SubItems.Item(Me._column).Text)
        Dim iy As Integer = Integer.Parse(itemy.SubItems.Item(Me._column).Text)

        ' Equal counts compare as 0, and Descending flips the sign.
        Dim nRes As Object = IIf(ix > iy, 1, IIf(ix < iy, -1, 0))
        If Me.Sorting = Windows.Forms.SortOrder.Descending Then
            nRes *= -1
        End If
        Return CInt(nRes)
    End Function

End Class
