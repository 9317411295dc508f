''' <summary>
''' Orders ListView rows by comparing sub-item texts column by column, in the order the constructor
''' received the indexes. The first column whose texts differ decides the result. Sorting then flips
''' the sign for descending order. A sort that takes an IComparer(Of ListViewItem) can use this
''' directly.
''' </summary>
Public Class LogDialogComparer
    Implements IComparer(Of ListViewItem)

    Private _column As Integer()
    Private _Sorting As SortOrder = SortOrder.Ascending

    Public Property Sorting() As SortOrder
        Get
            Return _Sorting
        End Get
        Set(ByVal value As SortOrder)
            _Sorting = value
        End Set
    End Property

    Public Sub New(ByVal ParamArray col() As Integer)
        _column = col
    End Sub

    Public Function Compare(ByVal x As System.Windows.Forms.ListViewItem, ByVal y As System.Windows.Forms.ListViewItem) As Integer Implements System.Collections.Generic.IComparer(Of System.Windows.Forms.ListViewItem).Compare
        Dim compareResult As Integer
        ' With columns (2, 0), rows that tie on column 2 fall back to column 0. With no columns,
        ' the loop never runs and every pair compares as 0.
        For i As Integer = 0 To _column.Length - 1
            ' Every index must exist in both rows' SubItems. String.Compare here is
            ' culture-sensitive and case-sensitive.
            compareResult = String.Compare(x.SubItems(_column(i)).Text, y.SubItems(_column(i)).Text)
            If compareResult <> 0 Then
                Exit For
            End If
        Next

        If Sorting = SortOrder.Descending Then
            ' Negating turns an ascending result of -1 into 1, so ties still stay 0.
            compareResult = compareResult * -1
        End If

        Return compareResult
    End Function
End Class
