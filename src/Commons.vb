' Reports whether a file is held by someone else by trying to open it for read-write while
' allowing others only to read. Any IO or access-denied failure counts as locked. A missing file
' or folder counts as not locked, and any other exception is rethrown. The Finally block closes
' the probe stream so the check itself never leaves the file open.
Option Strict Off
Module Commons
    Public Function FileLocked(ByVal fileName As String) As Boolean
        Dim result As Boolean = False
        Dim fs As System.IO.FileStream = Nothing

        Try

            fs = New System.IO.FileStream(fileName, _
                                                    System.IO.FileMode.Open, _
                                                    System.IO.FileAccess.ReadWrite, _
                                                    System.IO.FileShare.Read)
            result = False
        Catch notFoundEx As System.IO.FileNotFoundException
            ' A file or folder that is not there is held by no one.
            result = False
        Catch dirNotFoundEx As System.IO.DirectoryNotFoundException
            result = False
        Catch ioEx As System.IO.IOException
            ' Only IOExceptions other than the two not-found kinds reach here; those derive from
            ' IOException and must be caught first.
            result = True
        Catch unAuthEx As System.UnauthorizedAccessException
            result = True
        Catch ex As System.Exception
            Throw ex
        Finally
            ' fs stays Nothing when the constructor throws, so this guard avoids closing a stream
            ' that never opened.
            If fs IsNot Nothing Then
                fs.Close()
            End If
        End Try
        Return result
    End Function
End Module
