Imports mhf_logview.Win32API

''' <summary>
''' Registers one activation hotkey for a form and raises HotkyeHandler when it is pressed.
''' </summary>
''' <remarks>The form's window is watched through a NativeWindow that follows its handle.</remarks>
Public Class HotkeyRegister
    Inherits NativeWindow

    Private Const HOTKEY_ID As Integer = 1

    Private _Form As Form

    ''' <summary>
    ''' Raised when the registered hotkey's WM_HOTKEY arrives.
    ''' </summary>
    Public Event HotkyeHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New(ByVal form As Form)
        _Form = form
        ' The form's handle may not exist yet while its constructor runs.
        If form.IsHandleCreated Then AssignHandle(form.Handle)
        AddHandler form.HandleCreated, AddressOf Form_HandleCreated
        AddHandler form.HandleDestroyed, AddressOf Form_HandleDestroyed
    End Sub

    Private Sub Form_HandleCreated(ByVal sender As Object, ByVal e As EventArgs)
        AssignHandle(_Form.Handle)
    End Sub

    Private Sub Form_HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs)
        ReleaseHandle()
    End Sub

    ''' <summary>
    ''' Registers the key with the modifier flags (Alt 1, Ctrl 2, Shift 4).
    ''' </summary>
    ''' <returns>False when the key could not be registered</returns>
    Public Function RegistHotKey(ByVal key As Keys, ByVal modifier As Integer) As Boolean
        Return RegisterHotKey(_Form.Handle, HOTKEY_ID, modifier, CInt(key))
    End Function

    ''' <summary>
    ''' Frees the registered key.
    ''' </summary>
    Public Function UnregistHotKey() As Boolean
        Return UnregisterHotKey(_Form.Handle, HOTKEY_ID)
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY AndAlso m.WParam.ToInt32 = HOTKEY_ID Then
            RaiseEvent HotkyeHandler(Me, EventArgs.Empty)
        End If
        MyBase.WndProc(m)
    End Sub
End Class
