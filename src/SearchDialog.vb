''' <summary>
''' Finds a text in the owner's log view, forward or back.
''' </summary>
''' <remarks>Shown with ShowDialog(Form1); the search itself is Form1.SearchNext.</remarks>
Public Class SearchDialog

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        Search(RichTextBoxFinds.None)
    End Sub

    Private Sub ButtonPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        Search(RichTextBoxFinds.Reverse)
    End Sub

    ''' <summary>
    ''' An empty text searches nothing.
    ''' </summary>
    Private Sub Search(ByVal dist As RichTextBoxFinds)
        If TextSearch.Text.IsEmpty() Then Return
        DirectCast(Me.Owner, Form1).SearchNext(TextSearch.Text, dist)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
