''' <summary>
''' Edits one character (name and ID) of the option dialog's character lists.
''' </summary>
Public Class CharacterDialog

    Private _Character As Character
    ''' <summary>
    ''' The character shown in the boxes; set takes a copy, OK sets a new one from the boxes.
    ''' </summary>
    Public Property Character() As Character
        Get
            Return _Character
        End Get
        Set(ByVal value As Character)
            _Character = DirectCast(value.Clone, Character)
            Me.TextName.Text = _Character.Name
            Me.TextId.Text = _Character.ID
        End Set
    End Property

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If TextName.Text.IsEmpty() AndAlso TextId.Text.IsEmpty() Then
            MsgBox("名前かIDのどちらかは必須です")
            Return
        End If

        _Character = New Character(Me.TextId.Text, Me.TextName.Text)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
