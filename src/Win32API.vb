Namespace Global.mhf_logview

    ''' <summary>
    ''' Windows API declarations used by the program.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Win32API

        ''' <summary>
        ''' The message a registered hotkey sends to its window.
        ''' </summary>
        Public Const WM_HOTKEY As Integer = &H312

        ''' <summary>
        ''' Registers a system-wide hotkey for the window; returns False when it is taken.
        ''' </summary>
        Public Declare Function RegisterHotKey Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean

        ''' <summary>
        ''' Frees a hotkey registered by RegisterHotKey.
        ''' </summary>
        Public Declare Function UnregisterHotKey Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean

    End Class

End Namespace
