' Wraps a scope in a disposable object. Dispose() calls Dispose(True) and then suppresses
' finalization. The Boolean flag records that disposal has run. The shared GetMethodName helper
' reads a stack frame to build a "Namespace.Type.Method" string.
Option Strict On

Public NotInheritable Class Benchmark
    Implements IDisposable
    Private _sw As Stopwatch, _name As String

    Public Sub New()
        ' The parameterless constructor forwards to the named constructor with an empty name, so
        ' both paths share one body.
        Me.New(String.Empty)
    End Sub
    Public Sub New(ByVal name As String)
    End Sub

    'IDisposable
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then
        End If
        ' The flag is set after the check, so a second Dispose call finds it True.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ' スタックフレームからメソッド名を生成する
    Private Shared Function GetMethodName(ByVal skipFrames As Integer) As String
        ' skipFrames counts upward from GetMethodName itself: 0 names GetMethodName, and 1 names
        ' its caller.
        Dim st = New StackFrame(skipFrames)
        ' The declaring type's full name is joined to the method name with a dot, for example
        ' "MyApp.Form1.Button1_Click".
        Return st.GetMethod().ReflectedType.FullName _
            + "." _
            + st.GetMethod().Name
    End Function
End Class
